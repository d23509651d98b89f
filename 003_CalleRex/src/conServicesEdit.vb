''' <summary>
''' Binds to the shared Prg.UI and Prg.DB at construction, so access-list updates raised by
''' DB.UpdateAccess reach SetAccessUI by reference.
''' </summary>
Public Class conServicesEdit

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


#Region " ------ Access Control ------ "

    Private Sub SetAccessUI(ByRef TempAccess As System.Collections.Generic.List(Of String)) Handles DB.UpdateAccess

    End Sub

#End Region

End Class
