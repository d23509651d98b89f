''' <summary>
''' Shows the controls in flowPlanner through General.ShowControls and holds the shared UI and DB
''' objects, listening for DB's UpdateAccess event.
''' </summary>
Public Class conPlanner

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Sub Initialise()

    End Sub

    Public Sub ShowFlowButtons()
        General.ShowControls(flowPlanner.Controls)
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Public Sub SetEditControlsVisibility(ByVal TempVisible As Boolean)

    End Sub

End Class
