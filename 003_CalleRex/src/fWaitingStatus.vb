''' <summary>
''' Form that shows a status message: assigning Status sets the lStatus label, and on load the form
''' is passed to Prg.Language.TranslateForm.
''' </summary>
Public Class fWaitingStatus

    Private _Status As String

    Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal value As String)
            _Status = value

            Me.lStatus.Text = _Status
        End Set
    End Property

    Private Sub fWaitingStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub
End Class
