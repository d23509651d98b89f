''' <summary>
''' Login dialog whose OK button is enabled only while both the name and password boxes hold text.
''' OK sets ClickedOK and closes the form. Cancel only hides it and leaves ClickedOK False for the
''' caller to read.
''' </summary>
Public Class fLogin
    Public ClickedOK As Boolean = False
    Private Sub tName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tName.TextChanged
        If tName.Text <> "" And tPassword.Text <> "" Then
            bOK.Enabled = True
        Else
            bOK.Enabled = False
        End If
    End Sub

    Private Sub tPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tPassword.TextChanged
        If tName.Text <> "" And tPassword.Text <> "" Then
            bOK.Enabled = True
        Else
            bOK.Enabled = False
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ClickedOK = True
        Me.Close()
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Hide()
    End Sub

    Private Sub fLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Prg.Language.TranslateForm(Me)
        tName.Text = ""
        tPassword.Text = ""
        ' Shows the form and pumps messages until it is visible, so the focus call that follows
        ' can reach the name box.
        Me.Show()
        Do Until Me.Visible
            Application.DoEvents()
        Loop
        tName.Focus()
    End Sub

End Class
