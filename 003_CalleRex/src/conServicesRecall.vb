''' <summary>
''' Holds the shared Prg.UI and Prg.DB objects, read once at construction, so SetAccessUI handles
''' each DB.UpdateAccess event and its access list.
''' </summary>
Public Class conServicesRecall

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


#Region " ------ Access Control ------ "

    Private Sub SetAccessUI(ByRef TempAccess As System.Collections.Generic.List(Of String)) Handles DB.UpdateAccess

    End Sub

#End Region

End Class
