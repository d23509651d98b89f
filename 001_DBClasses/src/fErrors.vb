''' <summary>
''' The error list that each program's ErrorManagerClass fills (AddError) and shows (View Errors).
''' Closing it only hides it, so it can be shown again.
''' </summary>
Public Class fErrors
    Inherits Form

    Friend WithEvents listErrors As New ListBox

    Public Sub New()
        Me.Text = "[Errors]"
        Me.ClientSize = New Size(600, 300)
        Me.ShowInTaskbar = False
        listErrors.Dock = DockStyle.Fill
        listErrors.HorizontalScrollbar = True
        Me.Controls.Add(listErrors)
    End Sub

    Public Sub AddError(ByVal TempErrorText As String)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf AddError), TempErrorText)
        Else
            listErrors.Items.Add(Now.ToString("yyyy-MM-dd HH:mm:ss") & "  " & TempErrorText)
        End If
    End Sub

    Private Sub fErrors_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
