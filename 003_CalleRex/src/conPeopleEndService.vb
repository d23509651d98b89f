Option Explicit On
Option Strict On
Imports System.Data.SqlClient
''' <summary>
''' Panel that shows only the End Service heading. It holds the shared UI and DB objects so it can
''' handle their events.
''' </summary>
Public Class conPeopleEndService
    '-------------------------------------------------------------------------------------
    ' Class Name : conPeopleEndService
    ' Description: Control that shows an end of service
    ' Language   : Visual Basic .Net
    ' Date       : 21 April 2011
    '-------------------------------------------------------------------------------------

    'Class Variable declarations
    'Public classes
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

#Region "Control procedures"

#End Region

#Region "UI Procedures"

    ''' <summary>
    ''' Runs each time the DB object raises UpdateAccess, receiving the current access list.
    ''' </summary>
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
        'purpose: checks access and adjusts UI accordingly

    End Sub

#End Region

End Class
