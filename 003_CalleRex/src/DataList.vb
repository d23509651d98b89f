''' <summary>
''' Shows, in a list box, one display string per child object held in a list property of a parent
''' object identified by WorkUID, and keeps the list in step with changes reported through
''' EventMonitorClass. SetObjectToMonitor loads the children from Prg.DB, registers add and remove
''' monitors on the parent property and a modify monitor per child. Each monitor callback updates
''' two dictionaries keyed by WorkUID before ShowMyValues redraws the items. MyValues holds the
''' shown text and MyObjects the objects themselves, and the selected-item properties map the
''' selected text back to a WorkUID through MyValues. The Loading flag is raised around redraws so
''' that only selection changes not caused by a refresh raise UpdatedSelectedIndex.
''' </summary>
Public Class DataList
    Inherits ListBox

    ''' <summary>
    ''' Raised only for selection changes made while Loading is False, so refreshes from
    ''' ShowMyValues do not trigger it.
    ''' </summary>
    Event UpdatedSelectedIndex(sender As Object, e As EventArgs)


    ''' <summary>
    ''' WorkUID of each child mapped to the text shown for it; the items in the box are filled from
    ''' these values.
    ''' </summary>
    Private MyValues As New Dictionary(Of Long, String)
    ''' <summary>
    ''' WorkUID of each child mapped to the object itself, kept with the same keys as MyValues.
    ''' </summary>
    Private MyObjects As New Dictionary(Of Long, Object)

    ''' <summary>
    ''' Finds the WorkUID whose text in MyValues equals the selected item; returns 0 when nothing is
    ''' selected or the dictionary is empty.
    ''' </summary>
    ReadOnly Property SelectedItemWorkUID As Long
        Get
            Dim Result As Long = 0
            If Me.SelectedIndex > -1 And MyValues.Count > 0 Then
                Result = General.FindInDictionaryKeyFromValue(MyValues, Me.SelectedItem)
            End If
            Return Result
        End Get
    End Property
    ''' <summary>
    ''' Resolves the selected text to a WorkUID as above, then scans MyObjects for that key; returns
    ''' Nothing when there is no selection or no matching object.
    ''' </summary>
    ReadOnly Property SelectedItemObject As Object
        Get
            Dim Result As Object = Nothing
            Dim TempWorkUID As Long
            If Me.SelectedIndex > -1 And MyValues.Count > 0 Then
                TempWorkUID = General.FindInDictionaryKeyFromValue(MyValues, Me.SelectedItem)
                For Each Item As KeyValuePair(Of Long, Object) In MyObjects
                    If Item.Key = TempWorkUID Then
                        Result = Item.Value
                    End If
                Next
            End If
            Return Result
        End Get
    End Property

    Private MonitorWorkUID As Long = 0
    Private MonitorPropertyName As String = ""
    Private MonitorDisplayPropertyName As String = ""
    ''' <summary>
    ''' WorkUIDs given a modify monitor through AddModifyMonitor; RemoveMonitor(Long) only
    ''' unregisters IDs found here.
    ''' </summary>
    Private CurrentMonitors As New List(Of Long)
    ''' <summary>
    ''' True while this control changes its own items or selection, which stops SelectedIndexChanged
    ''' from raising UpdatedSelectedIndex.
    ''' </summary>
    Private Loading As Boolean = False
    ''' <summary>
    ''' Rebuilds the items from MyValues while keeping a selection: the text passed in wins,
    ''' otherwise the current selected item is remembered. After the refill index 0 is selected and
    ''' then the remembered text if it is still present; e.g. with A and B shown and B selected, the
    ''' box refills, selects A, then B again. An empty MyValues leaves the box empty.
    ''' </summary>
    Private Sub ShowMyValues(Optional TempSelectedItem As String = "")
        Dim TempItem As String = ""
        Loading = True
        If TempSelectedItem = "" Then
            If Me.SelectedItem <> "" Then
                TempItem = Me.SelectedItem
            End If
        Else
            TempItem = TempSelectedItem
        End If
        Me.Items.Clear()
        If MyValues.Count > 0 Then
            General.FillListBoxWithList(MyValues.Values.ToList, Me, False)
            Me.SelectedIndex = 0
            If Me.Items.Contains(TempItem) Then
                Me.SelectedItem = TempItem
            End If
        End If
        Loading = False
    End Sub

    Sub New()
    End Sub

    ''' <summary>
    ''' Records the WorkUID and registers a modify monitor for it, named after the control and the
    ''' WorkUID, that calls ModifiedObjectDelegate.
    ''' </summary>
    Private Sub AddModifyMonitor(TempWorkUID As Long)
        CurrentMonitors.Add(TempWorkUID)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, Me.Name & "." & TempWorkUID.ToString, True)
    End Sub
    ''' <summary>
    ''' Unregisters each given WorkUID without updating CurrentMonitors.
    ''' </summary>
    Private Sub RemoveMonitor(TempWorkUID As List(Of Long))
        For Each Item As Long In TempWorkUID
            EventMonitorClass.RemoveMonitors(Me, Item)
        Next
    End Sub
    Private Sub RemoveMonitor(TempWorkUID As Long)
        If CurrentMonitors.Contains(TempWorkUID) Then
            CurrentMonitors.Remove(TempWorkUID)
            EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
        End If
    End Sub

    Public Delegate Sub Delegate_AddedObjectDelegate(TempObjectName As String, TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(TempObjectName As String, TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
    Public Delegate Sub Delegate_RemovedObjectDelegate(TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)

    ''' <summary>
    ''' Delegate instances are kept in fields so the same object is passed to EventMonitorClass on
    ''' each registration.
    ''' </summary>
    Dim ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)
    ''' <summary>
    ''' Called when an object is added to the monitored parent property. The display property is
    ''' read; a generic List yields its first element, anything else is used as is. A Nothing value
    ''' is logged and the object is not shown.
    ''' </summary>
    Private Sub AddedObjectDelegate(TempObjectName As String, TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
        Loading = True
        Dim ObjValue As String = ""
        Dim PropertyValue As Object = General.GetPropertyValue(TempObject, MonitorDisplayPropertyName, False, False)
        If Not IsNothing(PropertyValue) AndAlso PropertyValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
            ObjValue = PropertyValue(0)
        Else
            ObjValue = PropertyValue
        End If
        If Not IsNothing(ObjValue) Then
            ' Both dictionaries get the same key, then a modify monitor and a redraw keep the new
            ' item current.
            MyValues.Add(TempObject.WorkUID, ObjValue)
            MyObjects.Add(TempObject.WorkUID, TempObject)
            AddModifyMonitor(TempObject.WorkUID)
            ShowMyValues()
        Else
            Prg.ErrorManager.AddError(Me.Name & "->DataCombo->AddObjectDelegate: Value of object is nothing:" & TempObject.GetType.ToString)
        End If
        Loading = False
    End Sub

    Dim ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    ''' <summary>
    ''' Called when a shown child changes: its old entries are removed, the display text is read
    ''' again as when adding, and the entries are added back. If the old text was selected, the new
    ''' text is passed to ShowMyValues so the selection follows the rename, e.g. a selected Alpha
    ''' renamed to Beta leaves Beta selected; otherwise an empty string keeps the current selection.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(TempObjectName As String, TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
        Loading = True
        If MyValues.Keys.Contains(TempObject.WorkUID) Then
            Dim TempItem As String = ""
            Dim HasSelect As Boolean = False
            If MyValues(TempObject.WorkUID.ToString) = Me.SelectedItem Then
                HasSelect = True
            End If
            MyValues.Remove(TempObject.WorkUID.ToString)
            MyObjects.Remove(TempObject.WorkUID.ToString)
            Dim ObjValue As String = ""
            Dim PropertyValue As Object = General.GetPropertyValue(TempObject, MonitorDisplayPropertyName, False, False)
            If Not IsNothing(PropertyValue) AndAlso PropertyValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
                ObjValue = PropertyValue(0)
            Else
                ObjValue = PropertyValue
            End If
            If Not IsNothing(ObjValue) Then
                If HasSelect Then
                    TempItem = ObjValue
                End If
                MyValues.Add(TempObject.WorkUID, ObjValue)
                MyObjects.Add(TempObject.WorkUID, TempObject)
                ShowMyValues(TempItem)
            Else
                ' With no display value the child stays out of both dictionaries while its modify
                ' monitor remains registered.
                Prg.ErrorManager.AddError(Me.Name & "->DataCombo->ModifiedObjectDelegate: Value of object is nothing.")
                ShowMyValues()
            End If
        Else
            ' Unknown WorkUIDs are only logged; the shown items are left as they are.
            Prg.ErrorManager.AddError(Me.Name & "->DataCombo->ModifiedObjectDelegate: Object not found:" & TempObject.GetType.ToString)

        End If
        Loading = False
    End Sub

    Dim ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)
    ''' <summary>
    ''' Called when a child leaves the parent property: its modify monitor is dropped, both entries
    ''' are removed and the list is redrawn; a WorkUID not present leaves the dictionaries
    ''' unchanged.
    ''' </summary>
    Private Sub RemovedObjectDelegate(TempPropertyName As String, TempWorkUID As Long, TempParentWorkUID As Integer, ByRef TempObject As Object)
        Loading = True
        RemoveMonitor(TempWorkUID)
        MyValues.Remove(TempWorkUID)
        MyObjects.Remove(TempWorkUID)
        ShowMyValues()
        Loading = False
    End Sub
    ''' <summary>
    ''' Points the control at a parent WorkUID and list property, and at the property of each child
    ''' to display. Existing monitors for this control are removed first so earlier targets stop
    ''' calling back. The initial list comes from Prg.DB.
    ''' </summary>
    Public Sub SetObjectToMonitor(TempParentWorkUID As Long, TempPropertyName As String, TempDisplayPropertyName As String)
        MonitorWorkUID = TempParentWorkUID
        MonitorPropertyName = TempPropertyName
        MonitorDisplayPropertyName = TempDisplayPropertyName
        EventMonitorClass.RemoveMonitors(Me)
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, TempParentWorkUID, TempPropertyName, Me.Name & "." & TempPropertyName, True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, TempParentWorkUID, TempPropertyName, Me.Name & "." & TempPropertyName)
        Dim ObjList As Object = Nothing
        ObjList = Prg.DB.GetPropertyValue("ObjectFromWorkUID", TempParentWorkUID, TempPropertyName)
        ' When the lookup returns Nothing the dictionaries keep their earlier entries and those
        ' are shown again.
        If Not IsNothing(ObjList) Then
            MyValues.Clear()
            MyObjects.Clear()
            If ObjList.Count > 0 Then
                Dim TempObj As Object = Nothing
                For Each TempObj In ObjList
                    MyObjects.Add(TempObj.WorkUID, TempObj)
                    Dim TempLoadedValue As Object = General.GetPropertyValue(TempObj, MonitorDisplayPropertyName, False, False)
                    ' Here any display value exposing a Count property counts as a list and its
                    ' first element is shown, while the add and modify callbacks test for a
                    ' generic List type.
                    If General.GetProperties(TempLoadedValue).Contains("Count") Then
                        MyValues.Add(TempObj.WorkUID, TempLoadedValue(0))
                    Else
                        MyValues.Add(TempObj.WorkUID, TempLoadedValue)
                    End If
                    AddModifyMonitor(TempObj.WorkUID)
                Next
            End If
        End If
        ShowMyValues()
    End Sub
    ''' <summary>
    ''' Unregisters every monitor of this control so the event system no longer calls into it after
    ''' disposal.
    ''' </summary>
    Private Sub DataCombo_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        EventMonitorClass.RemoveMonitors(Me)
        CurrentMonitors.Clear()
    End Sub
    Private _SelectedItemWorkUID As Long = 0
    ''' <summary>
    ''' Passes user selection changes on as UpdatedSelectedIndex; changes made during Loading are
    ''' swallowed.
    ''' </summary>
    Private Sub DataCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Me.SelectedIndexChanged
        If Loading = False Then
            RaiseEvent UpdatedSelectedIndex(sender, e)
        End If
    End Sub
End Class
