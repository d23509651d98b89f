''' <summary>
''' Listens to the shared DB through WithEvents; if Prg.DB is still Nothing at construction,
''' SetAccessUI never receives UpdateAccess events.
''' </summary>
Public Class conServicesSearch
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


#Region " ------ Access Control ------ "

    Private Sub SetAccessUI(ByRef TempAccess As System.Collections.Generic.List(Of String)) Handles DB.UpdateAccess

    End Sub

#End Region


End Class
