' Holds the shared UI and DB framework objects from Prg and handles the DB UpdateAccess event with
' an empty handler.
Imports System.Data.OleDb
Imports CalleRex.ModGeneral
Imports Peltavo_Framework.ClassIncludes


Public Class conServicesService
    ' ************************************************************************************************
    ' Instantiate the Framework Classes
    ' ************************************************************************************************
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

#Region "Database Access Control - Centralized access control based on user login privileges"
    ''' <summary>
    ''' Runs whenever DB raises UpdateAccess, and leaves the ByRef access list untouched.
    ''' </summary>
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub
#End Region

End Class
