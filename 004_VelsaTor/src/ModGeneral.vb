' Creates the shared program object and a general client-server helper that uses its error
' manager.
Imports System.Net.Sockets

Module ModGeneral

    Public Prg As New ProgramClass
    Public General As New ClientServerGeneralClass With {.ErrorManager = Prg.ErrorManager}
End Module
