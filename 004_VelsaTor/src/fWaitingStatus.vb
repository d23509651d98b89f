''' <summary>
''' Small status form whose Status property shows a message and makes the form visible.
''' </summary>
Public Class fWaitingStatus

    Private _Status As String

    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(value As String)
            _Status = value
            lStatus.Text = _Status
            Me.Text = ""
            Me.Show()
            ' Processes queued window messages so the new text is painted before the calling code
            ' continues.
            Application.DoEvents()
        End Set
    End Property

    Private Sub fWaitingStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub

End Class
