''' <summary>
''' Binds to the shared Prg.UI and Prg.DB objects so that DB's UpdateAccess event is routed to
''' SetAccessUI.
''' </summary>
Public Class conPeopleRecall
    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub
End Class
