''' <summary>
''' Covers the main form while the POS connects by itself (AutoConnect).
''' </summary>
Public Class conConnect
    Inherits UserControl
    Private lConnecting As New Label

    Public Sub New()
        BackgroundImage = My.Resources.Gradient
        BackgroundImageLayout = ImageLayout.Stretch
        lConnecting.Dock = DockStyle.Fill
        lConnecting.BackColor = Color.Transparent
        lConnecting.TextAlign = ContentAlignment.MiddleCenter
        lConnecting.Font = New Font("Arial", 12.0!)
        Controls.Add(lConnecting)
    End Sub

    Public Sub Initialise()
        lConnecting.Text = Prg.Language.Translate("Connecting")
    End Sub

    ''' <summary>
    ''' Connects with the name and password of the settings; the rest of the login comes as
    ''' server events, so the panel goes away once the connection is asked for.
    ''' </summary>
    Public Sub StartConnections()
        Application.DoEvents()
        Prg.Communications.Connect("", "")
        Visible = False
    End Sub
End Class
