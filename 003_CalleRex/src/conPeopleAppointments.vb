''' <summary>
''' Takes Prg's UI and DB objects at construction and handles DB's UpdateAccess event through
''' SetAccessUI.
''' </summary>
Public Class conPeopleAppointments
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Public Sub Initialise()
    End Sub
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub
End Class
