''' <summary>
''' Edit dialog whose OK and Cancel buttons each set DialogResult and then close the form, so a
''' caller of ShowDialog can tell which button ended it.
''' </summary>
Public Class fBusinessStoreEdit

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bManagementBusinessInfosOK.Click
        ' DialogResult property on the form.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' The result is assigned before Close, so it is already set when the form closes.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bManagementBusinessInfosCancel.Click
        ' DialogResult property on the form.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
