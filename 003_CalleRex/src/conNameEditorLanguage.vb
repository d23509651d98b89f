''' <summary>
''' Translates this control's displayed texts through Prg.Language when it loads.
''' </summary>
Public Class conNameEditorLanguage
    Private Sub conNameEditorLanguage_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub
End Class
