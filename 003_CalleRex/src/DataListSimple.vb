''' <summary>
''' Fills a list box with the values of one list property of a single object identified by WorkUID
''' and refills it whenever that object is reported modified. SetObjectToMonitor drops the control's
''' earlier monitors, registers one modify monitor for the object, then loads the current values
''' from Prg.DB.
''' </summary>
Public Class DataListSimple
    Inherits ListBox

    Private MonitorWorkUID As Long = 0
    Private MonitorPropertyName As String = ""
    Private Sub AddModifyMonitor(TempWorkUID As Long)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, Me.Name & "." & TempWorkUID.ToString, True)
    End Sub
    Private Sub RemoveMonitor(TempWorkUID As Long)
        EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
    End Sub
    Public Delegate Sub Delegate_ModifiedObjectDelegate(TempObjectName As String, TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
    Dim ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    ''' <summary>
    ''' Reads the monitored property from the changed object and refills the box using the helper's
    ''' default third argument, whereas the initial load passes False.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(TempObjectName As String, TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
        General.FillListBoxWithList(General.GetPropertyValue(TempObject, MonitorPropertyName, False, False), Me)
    End Sub
    Public Sub SetObjectToMonitor(TempWorkUID As Long, TempPropertyName As String)
        MonitorWorkUID = TempWorkUID
        MonitorPropertyName = TempPropertyName
        EventMonitorClass.RemoveMonitors(Me)
        AddModifyMonitor(TempWorkUID)
        Dim TempPropertyValue As New List(Of String)
        TempPropertyValue = Prg.DB.GetPropertyValue("ObjectFromWorkUID", TempWorkUID, TempPropertyName)
        General.FillListBoxWithList(TempPropertyValue, Me, False)
    End Sub
    ''' <summary>
    ''' Unregisters the modify monitor so the disposed control is no longer called.
    ''' </summary>
    Private Sub DataCombo_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        EventMonitorClass.RemoveMonitors(Me)
    End Sub

End Class
