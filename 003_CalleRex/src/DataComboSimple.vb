''' <summary>
''' Fills a combo box from a property of one object and fills it again each time that object is
''' reported as modified. SetObjectToMonitor replaces this control's monitors with a single modify
''' callback on the object, reads the property from Prg.DB and fills the list.
''' ModifiedObjectDelegate repeats the fill from the object it receives. When a display property
''' name is given, the list shows that property of each element instead of the elements themselves.
''' </summary>
Public Class DataComboSimple
    Inherits System.Windows.Forms.ComboBox


    Private MonitorWorkUID As Long = 0
    Private MonitorPropertyName As String = ""
    ''' <summary>
    ''' Empty means the property value itself is listed; otherwise the named sub-property of each
    ''' element is listed.
    ''' </summary>
    Private MonitorPropertyToDisplay As String = ""

    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    ''' <summary>
    ''' Registers the modify callback for the monitored object, named after the control and the
    ''' WorkUID.
    ''' </summary>
    Private Sub AddModifyMonitor(ByVal TempWorkUID As Long)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, Me.Name & "." & TempWorkUID.ToString, True)
    End Sub

    Private Sub RemoveMonitor(ByVal TempWorkUID As Long)
        EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
    End Sub

    ''' <summary>
    ''' Reads the monitored property from the object passed with the event rather than from Prg.DB,
    ''' and fills the list through the same two branches as SetObjectToMonitor.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        If MonitorPropertyToDisplay = "" Then
            General.FillListBoxWithList(General.GetPropertyValue(TempObject, MonitorPropertyName, False, False), Me)
        Else
            Dim TempPropertyValue As Object = General.GetPropertyValue(TempObject, MonitorPropertyName, False, False)
            Dim TempList As New List(Of Object)
            TempList = General.GetPropertyValuesFromObject(TempPropertyValue, MonitorPropertyToDisplay)
            General.FillListBoxWithList(TempList, Me, False)
        End If

    End Sub
    Public Sub SetObjectToMonitor(ByVal TempWorkUID As Long, ByVal TempPropertyName As String, Optional ByVal TempPropertyToDisplay As String = "")
        MonitorWorkUID = TempWorkUID
        MonitorPropertyName = TempPropertyName
        MonitorPropertyToDisplay = TempPropertyToDisplay
        ' Clearing first means only the newly chosen object is watched after a switch.
        EventMonitorClass.RemoveMonitors(Me)
        AddModifyMonitor(TempWorkUID)
        Dim TempPropertyValue As Object = Prg.DB.GetPropertyValue("ObjectFromWorkUID", TempWorkUID, TempPropertyName)
        If TempPropertyToDisplay = "" Then
            General.FillListBoxWithList(TempPropertyValue, Me)
        Else

            Dim TempList As New List(Of Object)
            ' Turns the property value into a list holding the named property of each element
            ' before filling.
            TempList = General.GetPropertyValuesFromObject(TempPropertyValue, TempPropertyToDisplay)
            General.FillListBoxWithList(TempList, Me, False)
        End If


    End Sub
    ''' <summary>
    ''' Unregisters the callback so a disposed control is not filled again.
    ''' </summary>
    Private Sub DataCombo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        EventMonitorClass.RemoveMonitors(Me)


    End Sub

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)

End Class
