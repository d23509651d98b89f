''' <summary>
''' Sets lDemo to the translated "[Demo]" text on load, and on each resize moves bContinue to a
''' random X between zero and Width minus its width, keeping Y.
''' </summary>
Public Class conDemo
    Public Sub SetContinuePosition()
        bContinue.Location = New Point(CInt(General.GetRandomNumber(0, Width - bContinue.Width)), bContinue.Location.Y)
    End Sub

    Private Sub conDemo_Load(sender As Object, e As EventArgs) Handles Me.Load
        lDemo.Text = Prg.Language.Translate("[Demo]")
    End Sub

    Private Sub conDemo_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        SetContinuePosition()
    End Sub
End Class
