' Control for product orders that keeps the shared UI and DB objects and receives the database's
' UpdateAccess event through SetAccessUI.
Imports DBClasses

Public Class conProductsOrders
#Region "Public Properties"
    Private WithEvents UI As CalleRex.UIClass = Prg.UI
    Private WithEvents DB As CalleRex.DBClass = Prg.DB
#End Region

#Region "Public Procedures"
    Public Sub Initialise()

    End Sub
#End Region

#Region "Private Properties"

#End Region

#Region "Private Procedures"
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
        'Set Access for ui objects related to working state
    End Sub
#End Region

End Class
