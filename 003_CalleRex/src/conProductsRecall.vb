' Control for product recalls that receives the database's UpdateAccess event through SetAccessUI
' and guards Initialise with a flag, so repeated calls skip its body.
Imports DBClasses

Public Class conProductsRecall
    Private Initialized As Boolean = False

#Region "Public Properties"
    Private WithEvents UI As CalleRex.UIClass = Prg.UI
    Private WithEvents DB As CalleRex.DBClass = Prg.DB
#End Region

#Region "Private Procedures"
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
        'Set Access for ui objects related to working state
    End Sub
#End Region

#Region "Public Procedures"
    Public Sub Initialise()
        If Me.Initialized = False Then
            Me.Initialized = True

        End If
    End Sub
#End Region

End Class
