''' <summary>
''' Declares the country editor's language control class, with no members.
''' </summary>
Public Class conCountryEditorLanguage

End Class
