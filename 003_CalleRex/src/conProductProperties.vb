' Shows one product's property values in a grid and lets the user add a single property definition
' or a whole property group, edit a value, or remove one. The constructor stores the product's
' monitor and the hosting tab panel, and Initialise must run afterwards to bind the combos and
' grid to the shared DB data. Edit-mode and tab-removal events from the shared UI and tab objects
' drive visibility changes and teardown.
#Region "Imports"
Imports System.Windows.Forms
Imports System.Drawing
Imports DBClasses
#End Region
Partial Public Class conProductProperties

#Region "Declarations"
    ''' <summary>
    ''' Guards Initialise so its bindings and handler registrations happen only once per instance.
    ''' </summary>
    Private Initialised As Boolean = False

    ''' <summary>
    ''' WithEvents fields are what the Handles clauses below attach to, so these shared objects call
    ''' into this control until the fields are cleared.
    ''' </summary>
    Private WithEvents UI As UIClass = ModGeneral.Prg.UI
    Private WithEvents DB As DBClass = ModGeneral.Prg.DB

    Private CurrentProduct As ProductClass = Nothing
    ''' <summary>
    ''' Assigned only by the constructor; Initialise reads MonitoredObject from it, so a monitor
    ''' must have been passed at construction.
    ''' </summary>
    Private CurrentProductMonitor As ObjectMonitorClass = Nothing

    ''' <summary>
    ''' Its RemovedTab event drives Close; it stays Nothing when no product monitor was passed to
    ''' the constructor.
    ''' </summary>
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing
#End Region

    Public Sub Initialise()

        If Initialised = False Then

            Initialised = True

            '*
            '* Save the product
            '*
            CurrentProduct = CurrentProductMonitor.MonitoredObject

            '*
            '* Set the UI mode
            '*
            EditModeChanged(Prg.EditMode)

            '*
            '* Add the splitter handlers
            '*
            UI.AddSplitContainerHandler(Me)

            '*
            '* Set the access levels for all of the entry buttons
            '*
            SetAccessUI(Prg.CurrentSalesRep.Access)

            '*
            '* Set up the property definitions combo
            '*
            comboPropertyGroups.SetObjectToMonitor(Prg.DB.Business.WorkUID, "PropertyGroups", "Name")
            ' Both combos list business-wide items by WorkUID and display their Name.
            comboPropertyDefinitions.SetObjectToMonitor(Prg.DB.Business.WorkUID, "PropertyDefinitions", "Name")
            ' The grid watches the product's "PropertyValues" list, the same list name that the
            ' add and remove calls below pass to DB.
            gridProperties.SetObjectToMonitor(CurrentProduct.WorkUID, "PropertyValues")

            '*
            '* Translate controls
            '*
            Prg.Language.TranslateControls(Me)

        End If

    End Sub

#Region "Private functions"

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab

        ' Tags are compared as strings with the product's WorkUID, so removing another product's
        ' tab leaves this control untouched.
        If TempTabTag = CurrentProduct.WorkUID.ToString Then
            '*
            '* Remove all monitors from my object
            '*
            EventMonitorClass.RemoveMonitors(Me)

            '*
            '* Remove the split container handler
            '*
            UI.RemoveSplitContainerHandler(Me)

            '*
            '* Remove any object events
            '*
            UI = Nothing
            ' Setting WithEvents fields to Nothing detaches their Handles subscriptions before
            ' Dispose, so later shared events no longer reach this control.
            DB = Nothing
            TabPanel = Nothing
            Me.Dispose()

        End If

    End Sub

    ' Sets the UI for the coming mode
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

        Panel1.Visible = TempEnabled
        ' Outside edit mode the add panel and the remove, copy and edit button columns are hidden.
        gridProperties.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "ColAddCopy", "colEdit"})

    End Sub

#End Region

#Region "Public functions"

    Public Sub New(Optional ByRef TempProductMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)

        '*
        '* This call is required by the Windows Form Designer.
        '*
        InitializeComponent()

        If Not IsNothing(TempProductMonitor) Then
            '*
            '* Save the product
            '*
            CurrentProductMonitor = TempProductMonitor
            CurrentProduct = CurrentProductMonitor.MonitoredObject

            '*
            '* Set up the tab panel
            '*
            TabPanel = TempTabPanel
        End If

    End Sub

#End Region

    Private Sub bAddProperty_Click(sender As System.Object, e As System.EventArgs) Handles bAddProperty.Click

        Dim SelectedDefinition As Long

        ' Stays disabled until the definitions combo selection changes and re-evaluates it.
        bAddProperty.Enabled = False

        SelectedDefinition = comboPropertyDefinitions.SelectedItemWorkUID

        Prg.DB.AddNewPropertyValueToObject(CurrentProduct.WorkUID, SelectedDefinition, "PropertyValues")

    End Sub

    Private Sub bAddPropertyGroup_Click(sender As System.Object, e As System.EventArgs) Handles bAddPropertyGroup.Click

        bAddPropertyGroup.Enabled = False

        Dim selectedGroup As GroupPropertyDefinitionsClass
        Dim tempPropertyDef As PropertyDefinitionClass
        Dim selectedGroupWorkUID As Long
        Dim count As Integer

        selectedGroupWorkUID = comboPropertyGroups.SelectedItemWorkUID

        selectedGroup = General.FindObjectInObjectList(Prg.DB.Business.PropertyGroups, "WorkUID", selectedGroupWorkUID, True)

        '*
        '* Add a property
        '*
        count = 0

        ' One value is added per definition in the group, with no duplicate check against the
        ' grid, unlike the single-add path.
        For Each tempPropertyDef In selectedGroup.GroupObjects

            Prg.DB.AddNewPropertyValueToObject(CurrentProduct.WorkUID, tempPropertyDef.WorkUID, "PropertyValues")

            count += 1

        Next

        bAddPropertyGroup.Enabled = True

    End Sub

    Private Sub comboPropertyGroups_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboPropertyGroups.SelectedIndexChanged
        bAddPropertyGroup.Enabled = True
    End Sub

    Private Sub comboPropertyDefinitions_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboPropertyDefinitions.SelectedIndexChanged

        ' Restrict access to control
        If comboPropertyDefinitions.SelectedIndex > -1 Then

            Dim propertyname As String

            propertyname = comboPropertyDefinitions.SelectedItem
            ' For example, if the grid already has a row whose Name is the selected text, the add
            ' button is disabled, preventing a second copy.
            bAddProperty.Enabled = Not gridProperties.DoesColumnContain("Name", propertyname)

        End If

    End Sub

    ''' <summary>
    ''' Receives the clicked row's WorkUID and the button column's name.
    ''' </summary>
    Private Sub gridProperties_ButtonClicked(TempWorkUID As System.Int64, TempColName As String) Handles gridProperties.ButtonClicked

        Select Case TempColName

            Case "colEdit"

                UI.StartFlowEdit(Me, TempWorkUID)

            Case "colRemove"

                ' The item is locked before asking for confirmation; a No answer releases the
                ' lock, while a confirmed removal makes no unlock call here.
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Prg.DB.RemoveObject(CurrentProduct.WorkUID, "PropertyValues", TempWorkUID, DBClass.eRemoveMode.Simple)

                    Else

                        Prg.DB.UnLock(TempWorkUID)

                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If

            ' Clicks on any other column are ignored.
            Case Else

        End Select

    End Sub

End Class
