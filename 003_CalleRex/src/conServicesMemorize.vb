''' <summary>
''' Attaches to the program's single UI and DB instances, which must exist before construction;
''' DB.UpdateAccess then passes its access list to SetAccessUI.
''' </summary>
Public Class conServicesMemorize

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


#Region " ------ Access Control ------ "

    Private Sub SetAccessUI(ByRef TempAccess As System.Collections.Generic.List(Of String)) Handles DB.UpdateAccess

    End Sub

#End Region

End Class
