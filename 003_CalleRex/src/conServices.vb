''' <summary>
''' Shows the services flow panel's buttons on request and keeps the shared UI and DB objects, so it
''' can receive the DB's UpdateAccess event.
''' </summary>
Public Class conServices

#Region "Connections"
    ''' <summary>
    ''' Both fields are read from ModGeneral.Prg when the control is constructed, so Prg must
    ''' already exist then or construction fails.
    ''' </summary>
    Private WithEvents UI As UIClass = ModGeneral.Prg.UI
    Private WithEvents DB As DBClass = ModGeneral.Prg.DB
#End Region

    Public Sub Initialise()

    End Sub

    Public Sub ShowFlowButtons()
        General.ShowControls(flowServices.Controls)
    End Sub

    'Sub to handle the UpdateAccess event
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Public Sub SetEditControlsVisibility(ByVal TempVisible As Boolean)

    End Sub

End Class
