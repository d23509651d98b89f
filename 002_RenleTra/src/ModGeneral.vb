''' <summary>
''' Creates the shared program objects; General reuses Prg's error manager.
''' </summary>
Module ModGeneral
    Public Prg As New ProgramClass
    Public General As New ClientServerGeneralClass With {.ErrorManager = Prg.ErrorManager}
    Public Language As New LanguageClass
End Module
