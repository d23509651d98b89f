''' <summary>
''' Keeps a combo box in sync with a collection property of one parent object, showing one display
''' property per child. SetObjectToMonitor loads the children from Prg.DB into two dictionaries
''' keyed by WorkUID, one for display text and one for the objects. It also registers
''' EventMonitorClass callbacks for additions, removals and changes to each child. Each callback
''' edits the dictionaries, then ShowMyValues rebuilds the item list and tries to keep the current
''' selection. The Loading flag stops UpdatedSelectedIndex during these rebuilds, so the event
''' reports only selection changes made outside the refresh path.
''' </summary>
Public Class DataCombo
    Inherits System.Windows.Forms.ComboBox


    ''' <summary>
    ''' Display text per child WorkUID. Its values become the combo items, and the selected text is
    ''' mapped back to a WorkUID through this dictionary.
    ''' </summary>
    Private MyValues As New Dictionary(Of Long, String)
    ''' <summary>
    ''' Child objects per WorkUID, kept under the same keys as MyValues so SelectedItemObject can
    ''' return the object behind the chosen text.
    ''' </summary>
    Private MyObjects As New Dictionary(Of Long, Object)


    Private MonitorWorkUID As Long = 0
    Private MonitorPropertyName As String = ""
    Private MonitorDisplayPropertyName As String = ""
    ''' <summary>
    ''' WorkUIDs that AddModifyMonitor has registered a modify monitor for; the single-ID
    ''' RemoveMonitor only unregisters IDs found here.
    ''' </summary>
    Private CurrentMonitors As New List(Of Long)
    ''' <summary>
    ''' True while items are rebuilt or the dictionaries edited, so SelectedIndexChanged does not
    ''' raise UpdatedSelectedIndex for changes made in code.
    ''' </summary>
    Private Loading As Boolean = False



    Private _SelectedItemWorkUID As Long = 0

    ''' <summary>
    ''' Delegates are created once per control and reused for every registration with
    ''' EventMonitorClass.
    ''' </summary>
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    Private ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)

    ''' <summary>
    ''' Resolves the WorkUID by searching MyValues for the selected display text; returns 0 when
    ''' nothing is selected or no values are loaded.
    ''' </summary>
    ReadOnly Property SelectedItemWorkUID() As Long
        Get

            Dim TempWorkUID As Long = 0
            If Me.SelectedIndex > -1 And MyValues.Count > 0 Then
                TempWorkUID = General.FindInDictionaryKeyFromValue(MyValues, Me.SelectedItem)

            End If
            Return TempWorkUID
        End Get
    End Property
    ''' <summary>
    ''' Looks up the WorkUID the same way as SelectedItemWorkUID, then scans MyObjects for that key;
    ''' returns Nothing when there is no selection or no match.
    ''' </summary>
    ReadOnly Property SelectedItemObject() As Object
        Get

            Dim TempObject As Object = Nothing
            If Me.SelectedIndex > -1 And MyValues.Count > 0 Then
                Dim TempWorkUID As Long = General.FindInDictionaryKeyFromValue(MyValues, Me.SelectedItem)
                For Each Item In MyObjects
                    If Item.Key = TempWorkUID Then
                        TempObject = Item.Value
                    End If
                Next

            End If
            Return TempObject
        End Get
    End Property
    ''' <summary>
    ''' Raised only for selection changes that happen while Loading is False.
    ''' </summary>
    Public Event UpdatedSelectedIndex(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Rebuilds the items from MyValues, restoring the passed text if one is given and otherwise
    ''' the current selected text. Example: items A and B with B selected; after C is added the list
    ''' becomes A, B, C, index 0 is selected first, then B is selected again. With no values the
    ''' list is left empty.
    ''' </summary>
    Private Sub ShowMyValues(Optional ByVal TempSelectedItem As String = "")

        Dim SelectedItem As String = ""
        Loading = True
        If TempSelectedItem = "" Then
            If Me.SelectedItem <> "" Then
                SelectedItem = Me.SelectedItem
            End If
        Else
            SelectedItem = TempSelectedItem
        End If

        Me.Items.Clear()

        If MyValues.Count > 0 Then
            General.FillListBoxWithList(MyValues.Values.ToList(), Me, False)
            ' Selecting the first item here leaves a selection in place when the saved text is
            ' gone, e.g. after the selected child was removed.
            Me.SelectedIndex = 0

            If Me.Items.Contains(SelectedItem) Then
                Me.SelectedItem = SelectedItem
            End If
        End If
        Loading = False

    End Sub

    ''' <summary>
    ''' Registers a modify callback for one child, named after the control and the WorkUID, and
    ''' records the ID in CurrentMonitors.
    ''' </summary>
    Private Sub AddModifyMonitor(ByVal TempWorkUID As Long)
        CurrentMonitors.Add(TempWorkUID)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, Me.Name & "." & TempWorkUID.ToString, True)
    End Sub

    ''' <summary>
    ''' Unregisters each listed WorkUID from EventMonitorClass for this control.
    ''' </summary>
    Private Sub RemoveMonitor(ByVal TempWorkUID As List(Of Long))
        For Each entry In TempWorkUID
            EventMonitorClass.RemoveMonitors(Me, entry)
        Next
    End Sub
    Private Sub RemoveMonitor(ByVal TempWorkUID As Long)
        If CurrentMonitors.Contains(TempWorkUID) Then
            CurrentMonitors.Remove(TempWorkUID)
            EventMonitorClass.RemoveMonitors(Me, TempWorkUID)
        End If
    End Sub
    ''' <summary>
    ''' Called when a child is added under the monitored property. A display value that is a generic
    ''' List contributes its first element, e.g. a list {X, Y} shows X. The child is stored,
    ''' monitored for changes and shown only when a display value exists; otherwise an error is
    ''' logged.
    ''' </summary>
    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        Loading = True
        Dim PropertyValueDisplayed As String = ""
        Dim TempValue As Object = General.GetPropertyValue(TempObject, MonitorDisplayPropertyName, False, False)
        If Not IsNothing(TempValue) AndAlso TempValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
            PropertyValueDisplayed = TempValue(0)
        Else
            PropertyValueDisplayed = TempValue
        End If

        If Not IsNothing(PropertyValueDisplayed) Then

            MyValues.Add(TempObject.WorkUID, PropertyValueDisplayed)
            MyObjects.Add(TempObject.WorkUID, TempObject)
            AddModifyMonitor(TempObject.WorkUID)
            ShowMyValues()
        Else
            Prg.ErrorManager.AddError(Me.Name & "->DataCombo->AddObjectDelegate: Value of object is nothing:" & TempObject.GetType.ToString)
        End If
        Loading = False
    End Sub
    ''' <summary>
    ''' Called when a monitored child changes. If the child's old text was the selected item, its
    ''' new text goes to ShowMyValues so the selection follows the renamed entry; otherwise an empty
    ''' string lets ShowMyValues keep the current selection.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        Loading = True
        If MyValues.Keys.Contains(TempObject.WorkUID) Then
            Dim PropertyValueDisplayed As String = ""
            Dim LastItem As String = ""
            Dim IsSelected As Boolean = False
            If MyValues(TempObject.WorkUID.ToString) = Me.SelectedItem Then
                IsSelected = True
            End If

            Dim TempValue As Object = Nothing
            TempValue = General.GetPropertyValue(TempObject, MonitorDisplayPropertyName, False, False)

            If Not IsNothing(TempValue) AndAlso TempValue.GetType.ToString.StartsWith("System.Collections.Generic.List`1") Then
                PropertyValueDisplayed = TempValue(0)
            Else
                PropertyValueDisplayed = TempValue
            End If
            If Not IsNothing(PropertyValueDisplayed) Then
                If IsSelected = True Then
                    LastItem = PropertyValueDisplayed
                End If
                ' Remove then Add replaces both entries, since Dictionary.Add throws on an
                ' existing key.
                MyValues.Remove(TempObject.WorkUID.ToString)
                MyObjects.Remove(TempObject.WorkUID.ToString)
                MyValues.Add(TempObject.WorkUID, PropertyValueDisplayed)
                MyObjects.Add(TempObject.WorkUID, TempObject)
                ShowMyValues(LastItem)
            Else
                Prg.ErrorManager.AddError(Me.Name & "->DataCombo->ModifiedObjectDelegate: Value of object is nothing.")
            End If
        Else
            ' Reached when a modify callback arrives for a WorkUID that is not in MyValues.
            Prg.ErrorManager.AddError(Me.Name & "->DataCombo->ModifiedObjectDelegate: Object not found:" & TempObject.GetType.ToString)
        End If

        Loading = False
    End Sub
    ''' <summary>
    ''' Drops the child's monitor and both dictionary entries, then rebuilds; if the removed child
    ''' was selected, ShowMyValues falls back to the first item.
    ''' </summary>
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
        Loading = True
        RemoveMonitor(TempWorkUID)
        MyValues.Remove(TempWorkUID)
        MyObjects.Remove(TempWorkUID)
        ShowMyValues()
        Loading = False
    End Sub
    ''' <summary>
    ''' Switches the control to a new parent and property. All earlier monitors of this control are
    ''' removed first, then add and remove callbacks are registered for the parent's property, and
    ''' the current children are read from Prg.DB.
    ''' </summary>
    Public Sub SetObjectToMonitor(ByVal TempParentWorkUID As Long, ByVal TempPropertyName As String, ByVal TempDisplayPropertyName As String)

        MonitorWorkUID = TempParentWorkUID
        MonitorPropertyName = TempPropertyName
        MonitorDisplayPropertyName = TempDisplayPropertyName
        EventMonitorClass.RemoveMonitors(Me)
        EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, TempParentWorkUID, TempPropertyName, Me.Name & "." & TempPropertyName, True)
        EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, TempParentWorkUID, TempPropertyName, Me.Name & "." & TempPropertyName)

        Dim TempObjects As Object = Nothing
        TempObjects = Prg.DB.GetPropertyValue("ObjectFromWorkUID", TempParentWorkUID, TempPropertyName)
        If Not IsNothing(TempObjects) Then
            ' The dictionaries are cleared only when the DB returns a collection; on Nothing the
            ' earlier entries remain and are shown again.
            MyValues.Clear()
            MyObjects.Clear()
            If TempObjects.Count > 0 Then
                Dim TempObject As Object = Nothing
                For Each TempObject In TempObjects

                    MyObjects.Add(TempObject.WorkUID, TempObject)
                    Dim TempPropertyValue As Object = General.GetPropertyValue(TempObject, MonitorDisplayPropertyName, False, False)
                    ' Here a display value counts as a list when it exposes a Count property, and
                    ' its first element is shown.
                    If General.GetProperties(TempPropertyValue).Contains("Count") Then
                        MyValues.Add(TempObject.WorkUID, TempPropertyValue(0))

                    Else
                        MyValues.Add(TempObject.WorkUID, TempPropertyValue)
                    End If
                    AddModifyMonitor(TempObject.WorkUID)

                Next
            End If
        End If
        ' Runs even when no children were loaded, leaving either an empty list or the earlier
        ' entries.
        ShowMyValues()
    End Sub
    ''' <summary>
    ''' Unregisters all callbacks so EventMonitorClass no longer calls handlers on a disposed
    ''' control.
    ''' </summary>
    Private Sub DataCombo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        EventMonitorClass.RemoveMonitors(Me)
        CurrentMonitors.Clear()

    End Sub
    Private Sub DataCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SelectedIndexChanged
        If Not Loading Then
            RaiseEvent UpdatedSelectedIndex(sender, e)
        End If


    End Sub

    ''' <summary>
    ''' Signatures that the handler methods above match for registration with EventMonitorClass; the
    ''' removed variant has no object name parameter.
    ''' </summary>
    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)
    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempObject As Object)

End Class
