''' <summary>
''' Collects a user name and password and hands them back to a caller that blocks until the user
''' finishes. GetLoginData resets the state, then pumps messages with Application.DoEvents until
''' Done is set by OK, Cancel or CancelLogin. OK appends the name and then the password, while
''' either cancel path leaves the list empty. The OK button is enabled only while both fields are
''' non-empty.
''' </summary>
Public Class conDBLogin
    Private Result As New List(Of String)
    Private Done As Boolean = False

    Public Function GetLoginData() As List(Of String)

        ' Both resets are needed: a leftover True would end the loop at once, and a leftover list
        ' would return earlier entries.
        Done = False
        Result = New List(Of String)
        Do
            Application.DoEvents()
        Loop Until Done = True
        Return Result

    End Function
    Public Sub CancelLogin()

        Result = New List(Of String)
        Done = True

    End Sub

    Private Sub conDBLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Prg.Language.TranslateControls(Me)
        tName.Text = ""
        tPassword.Text = ""
        Me.Show()
        ' Focus only takes effect on a visible control, so this waits until the form is shown.
        Do Until Visible = True
            Application.DoEvents()
        Loop
        tName.Focus()

    End Sub

    Private Sub tName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tName.TextChanged

        If tName.Text <> "" And tPassword.Text <> "" Then
            bOK.Enabled = True
        Else
            bOK.Enabled = False
        End If

    End Sub
    Private Sub tPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tPassword.KeyUp

        ' Key code 13 is Enter.
        If e.KeyValue = 13 Then
            bOK.PerformClick()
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

        ' The caller gets the name at index 0 and the password at index 1, while an empty list
        ' means the login was cancelled.
        Result.Add(tName.Text)
        Result.Add(tPassword.Text)
        Done = True

    End Sub
    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click

        ' The result stays empty here because GetLoginData cleared it before waiting.
        Done = True

    End Sub

End Class
