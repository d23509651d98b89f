''' <summary>
''' Summary report control that keeps a one-time initialisation flag and subscribes to the shared UI
''' edit-mode and DB access events through WithEvents fields. On Load it re-applies the program's
''' current edit mode.
''' </summary>
Public Class conManagementReportsSummary

    '=========================================================================
    '   Class :    conManagementReportsSummary
    '=========================================================================

#Region "General"
    ''' <summary>
    ''' Set on the first Initialise call so later calls do nothing.
    ''' </summary>
    Private Initialized As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
#End Region

#Region "Public"
    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True
        End If
    End Sub
#End Region

#Region "Private"
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
    End Sub
#End Region

#Region "Events"
    Private Sub conManagementReportsSummary_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        EditModeChanged(Prg.EditMode)
    End Sub
#End Region

End Class
