''' <summary>
''' Shares the program-wide UI and DB objects; Prg.UI and Prg.DB must be set before construction, or
''' DB.UpdateAccess never reaches SetAccessUI.
''' </summary>
Public Class conServicesAdd

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


#Region " ------ Access Control ------ "

    Private Sub SetAccessUI(ByRef TempAccess As System.Collections.Generic.List(Of String)) Handles DB.UpdateAccess

    End Sub

#End Region

End Class
