''' <summary>
''' Lists the problems found by DBClass.CheckIntegrity. Closing it only hides it, so the list keeps
''' growing while the program runs.
''' </summary>
Public Class fIntegrityReport

    Private Sub fIntegrityReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub

    Private Sub fIntegrityReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
