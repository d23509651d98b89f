''' <summary>
''' Translates this control's displayed texts through Prg.Language once it has loaded.
''' </summary>
Public Class conPropertyDefinitionEditorLanguage
    Private Sub conPropertyDefinitionEditorLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Prg.Language.TranslateForm(Me)
    End Sub
End Class
