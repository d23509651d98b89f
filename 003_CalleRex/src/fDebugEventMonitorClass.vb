''' <summary>
''' Lists the debug records from EventMonitorClass.GetDebugInfos in a grid and lets the user drill
''' into a monitored object. Refresh reloads the grid from that list. A click on a data cell of the
''' ObjectToMonitorWorkUID column opens an fDebugObjectViewer for that cell's value. Load restores
''' and FormClosing saves the window position through General.
''' </summary>
Public Class fDebugEventMonitorClass
    Inherits System.Windows.Forms.Form

#Region "Constructor"

#End Region

#Region "Private attributes"

#End Region

#Region "Private properties"

#End Region

#Region "Public attributes"

#End Region

#Region "Public properties"

#End Region

#Region "Public methods"

#End Region

#Region "Private methods"

#End Region

#Region "Raise events"

#End Region

#Region "Events List"

    Private Sub gridEventMonitorClass_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridEventMonitor.CellMouseClick
        ' The header row has RowIndex -1, so header clicks are ignored.
        If e.RowIndex > -1 Then
            If gridEventMonitor.Columns(e.ColumnIndex).Name = "ObjectToMonitorWorkUID" Then
                ' Each click opens a new viewer window, and the constructor receives the cell
                ' value as a Long UID.
                Dim tForm As New fDebugObjectViewer(gridEventMonitor(e.ColumnIndex, e.RowIndex).Value)
                tForm.Show()
            End If
        End If
    End Sub

    Private Sub bRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRefresh.Click
        ' The grid stays hidden while it is cleared and refilled, so the user does not see a
        ' half-filled list.
        gridEventMonitor.Visible = False
        Label1.Text = "Total: " & EventMonitorClass.GetDebugInfos.Count().ToString
        ' Setting RowCount to 0 removes the old rows before FillGrid adds the current list.
        gridEventMonitor.RowCount = 0
        gridEventMonitor.FillGrid(EventMonitorClass.GetDebugInfos(), "", True)
        gridEventMonitor.Visible = True
    End Sub

#End Region

    Private Sub fDebugEventMonitorClass_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        General.SaveFormPosition(Me, True)
    End Sub

    Private Sub fDebugEventMonitorClass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        General.LoadFormPosition(Me, True, False)
        Label1.Text = ""
    End Sub
End Class
