' Shows the current business's general information in a user control and lets the user edit it:
' name, foundation date, languages, unit preference, weight-price units and a multilingual
' dictionary. Data is read from DB.Business on Load and again whenever DB raises GotBusiness, and
' both paths end in ShowBusiness. The two grids are pointed at the business's lists by WorkUID.
' Preferences are watched through an event monitor that calls back into ModifiedObjectDelegate.
' Buttons pass objects to UI.StartFlowEdit or ask DB to add, lock and remove children, and the
' edit buttons appear only in edit mode.
Imports DBClasses
Public Class conManagementGeneralInfos

#Region "Declarations"

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    ''' <summary>
    ''' Business last shown. Add, remove and edit actions use it, or its WorkUID as the parent, so
    ''' Load or GotBusiness must have set it before any button is used.
    ''' </summary>
    Dim CurrentBusiness As BusinessClass = Nothing

    Public Event ObjectEditClicked(ByVal TempObject As Object)

    ''' <summary>
    ''' True while ShowPreferences sets the radio buttons. Setting Checked raises CheckedChanged,
    ''' and this flag stops those handlers from calling ShowPreferences again inside itself.
    ''' </summary>
    Private UpdatingUI As Boolean = False
    Private Initialised As Boolean = False

    Public Delegate Sub Delegate_GotBusinessDelegate()
    ''' <summary>
    ''' Built once, so every Invoke from GotBusiness reuses the same delegate instance.
    ''' </summary>
    Private ObjDelegate_GotBusinessDelegate As New Delegate_GotBusinessDelegate(AddressOf GotBusinessDelegate)

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String,
                                                         ByVal TempWorkUID As Long,
                                                         ByVal TempParentWorkUID As Integer,
                                                         ByRef TempData As Object)
    ''' <summary>
    ''' Handed to the event monitor in ShowPreferences, which calls it when the watched preferences
    ''' object is modified.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

#End Region

#Region "General events and functions"

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub GotBusiness() Handles DB.GotBusiness
        ' Control.Invoke runs GotBusinessDelegate on the thread that owns this control's handle,
        ' so the DB event may be raised from any thread without touching the controls directly.
        Invoke(ObjDelegate_GotBusinessDelegate)
    End Sub

    Private Sub GotBusinessDelegate()
        CurrentBusiness = DB.Business
        ShowBusiness(CurrentBusiness)
    End Sub

    Private Sub ShowBusiness(ByRef TempBusiness As BusinessClass)

        tBusinessName.Text = TempBusiness.Name
        tFoundationDate.Text = FormatDateTime(TempBusiness.FoundationDate, DateFormat.LongDate)

        ShowTongues(TempBusiness.Tongues)

        ShowPreferences(TempBusiness.Preferences)

        ShowDictionary(TempBusiness)

        ' Reads CurrentBusiness rather than the parameter, so callers set CurrentBusiness first,
        ' as both GotBusinessDelegate and Load do.
        gridWeightPriceUnits.SetObjectToMonitor(CurrentBusiness.WorkUID, "WeightPriceUnits")

    End Sub

    Private Sub ShowTongues(ByRef TempTongues As Generic.List(Of TongueClass))
        gridTongues.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Tongues")
    End Sub

    Private Sub ShowPreferences(ByRef TempPreferences As BusinessPreferencesClass)
        UpdatingUI = True
        rMetric.Checked = TempPreferences.UseMetric
        rImperial.Checked = Not TempPreferences.UseMetric

        ' Removing any monitor under the same key before adding one keeps repeated refreshes from
        ' leaving several monitors on the preferences.
        EventMonitorClass.RemoveMonitors(Me, "CurrentBusinessPreferences", False)
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempPreferences.WorkUID, "CurrentBusinessPreferences", True)

        UpdatingUI = False
    End Sub

    Private Sub ShowDictionary(ByRef TempBusiness As BusinessClass)
        Dim TempPropertiesValuesDictionary As List(Of String)
        Dim TempCode As String = ""
        Dim TempIndex As Integer
        Dim TempList As List(Of String)
        Dim TempColIndex As Integer = 1

        ' Column 0 is left out of the language columns. For example, three tongues give
        ' ColumnCount 4, and columns 1 to 3 are headed with the tongue names in list order.
        gridDictionary.ColumnCount = 1 + TempBusiness.Tongues.Count
        For Each TempTongue In TempBusiness.Tongues
            gridDictionary.Columns(TempColIndex).HeaderText = TempTongue.Name
            gridDictionary.Columns(TempColIndex).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            TempColIndex += 1
        Next

        TempIndex = 0
        TempCode = ""
        TempPropertiesValuesDictionary = TempBusiness.PropertiesValuesDictionary

        ' Sizes the grid to one row per dictionary entry before the loop below fills cells by row
        ' index.
        gridDictionary.PrepareGrid(TempPropertiesValuesDictionary.Count, True, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)

        For Each TempCode In TempPropertiesValuesDictionary
            TempList = New List(Of String)
            TempList = General.DecodeMessage(TempCode)
            ' Each entry decodes to a list whose element k goes into column k+1. Each decoded list
            ' must therefore hold at least one value per tongue, or the indexer fails.
            For TempColIndex = 1 To gridDictionary.ColumnCount - 1
                gridDictionary.Item(TempColIndex, TempIndex).Value = TempList(TempColIndex - 1)
            Next
            TempIndex += 1
        Next

    End Sub

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String,
                                       ByVal TempWorkUID As Long,
                                       ByVal TempParentWorkUID As Integer,
                                       ByRef TempData As Object)
        ' Only preferences modifications are handled; any other object name is ignored.
        Select Case TempObjectName
            Case "DBClasses.BusinessPreferencesClass"
                ShowPreferences(CType(TempData, BusinessPreferencesClass))
        End Select
    End Sub

    Public Sub Initialise()
        ' Repeated calls do nothing after the first.
        If Initialised Then Exit Sub
        Initialised = True

    End Sub

    Public Sub SetEditControlsVisibility(ByVal TempVisible As Boolean) Handles UI.EditModeChanged
        bManagementGeneralInfosEdit.Visible = TempVisible
        bEditPreferences.Visible = TempVisible
        bAddWeightPriceUnit.Visible = TempVisible
        bDictionaryEdit.Visible = TempVisible

        ' Grid buttons for removing and editing are shown or hidden together with the form's edit
        ' buttons.
        gridWeightPriceUnits.SetColumnsVisibility(TempVisible, {"colRemove", "colEdit"})

    End Sub

    Private Sub conManagementGeneralInfos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Applies the current edit mode on first display, because EditModeChanged only fires on
        ' later changes.
        SetEditControlsVisibility(Prg.EditMode)

        CurrentBusiness = Prg.DB.Business
        ShowBusiness(CurrentBusiness)
    End Sub

#End Region


    Private Sub rMetric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rMetric.CheckedChanged
        ' Ignores changes made by ShowPreferences itself. A user click re-applies the stored
        ' UseMetric value to both buttons.
        If UpdatingUI Then Exit Sub
        ShowPreferences(CurrentBusiness.Preferences)
    End Sub

    Private Sub rImperial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rImperial.CheckedChanged
        If UpdatingUI Then Exit Sub
        ShowPreferences(CurrentBusiness.Preferences)
    End Sub

    Private Sub bAddTongue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddTongue.Click
        Dim TempWorkUID As Long
        If MsgBox(Prg.Language.Translate("Do you wish to add a language?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Asks DB for one new WorkUID, which becomes the id of the added object.
            TempWorkUID = CType(Prg.DB.RequestNewWorkUIDs(1), Long)
            If Not IsNothing(TempWorkUID) Then
                ' Adds a Tongue under the business's "Tongues" list, passing the new id as text.
                ' The grid watching that list shows the result.
                Prg.DB.AddObject(CurrentBusiness.WorkUID, "Tongue", "Tongues", CStr(TempWorkUID), 0)
            End If
        End If
    End Sub

    Private Sub bAddWeightPriceUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddWeightPriceUnit.Click
        Dim TempWorkUID As Long
        TempWorkUID = CType(Prg.DB.RequestNewWorkUIDs(1), Long)
        If Not IsNothing(TempWorkUID) Then
            Prg.DB.AddObject(CurrentBusiness.WorkUID, "WeightPriceUnit", "WeightPriceUnits", CStr(TempWorkUID), 0)
        End If
    End Sub

    Private Sub bManagementGeneralInfosEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bManagementGeneralInfosEdit.Click
        UI.StartFlowEdit(Me, CurrentBusiness)
    End Sub

    Private Sub bDictionaryEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDictionaryEdit.Click
        Dim TempColl As New Collection
        ' The edit flow receives the business under key "Object" and the property name to edit
        ' under key "SubObject", so only the dictionary is edited rather than the whole business.
        TempColl.Add(CurrentBusiness, "Object")
        TempColl.Add("PropertiesValuesDictionary", "SubObject")
        UI.StartFlowEdit(Me, TempColl)
    End Sub

    Private Sub bEditPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditPreferences.Click
        UI.StartFlowEdit(Me, CurrentBusiness.Preferences)
    End Sub

    Private Sub gridTonguesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridTongues.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' The language must be locked before removal. If the lock fails, another user
                ' holds it and nothing is removed.
                If Prg.DB.Lock(TempWorkUID) Then
                    MsgBox(Prg.Language.Translate("If you remove a language, the Database will have to be restared."))
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentBusiness.WorkUID, "Tongues", CStr(TempWorkUID), DBClass.eRemoveMode.Simple)
                    Else
                        ' Declining the removal releases the lock taken above, so the item stays
                        ' editable by others.
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    Private Sub gridWeightPriceUnitsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridWeightPriceUnits.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' Same lock, confirm and remove sequence as for languages, without the restart
                ' warning.
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentBusiness.WorkUID, "WeightPriceUnits", CStr(TempWorkUID), DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

End Class
