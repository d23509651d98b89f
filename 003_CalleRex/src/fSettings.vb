''' <summary>
''' Modal settings dialog: OK or Cancel sets DialogResult for the ShowDialog caller and closes, and
''' loading hides the services tab.
''' </summary>
Public Class fSettings

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub fSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Removing the page, rather than hiding it, drops it from the tab strip for this instance,
        ' so later code must add it back to show it.
        Me.TabControl1.TabPages.Remove(tabServices)
        'Language Translation
        Prg.Language.TranslateForm(Me)
    End Sub

End Class
