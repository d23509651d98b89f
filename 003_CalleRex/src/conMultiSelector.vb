''' <summary>
''' Control that reports a cancel-button click to its host by raising Canceled.
''' </summary>
Public Class conMultiSelector

    Public Event Canceled()

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent Canceled()
    End Sub


End Class
