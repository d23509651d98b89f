''' <summary>
''' Shows the license text from the application resources in a dialog. It reports the button the
''' user pressed through DialogResult, OK or Cancel, before closing.
''' </summary>
Public Class fLicense

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub fLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "License agreement"
        ' The text box is filled on Load, so it is set each time the form is shown.
        tLicense.Text = My.Resources.License

    End Sub
End Class
