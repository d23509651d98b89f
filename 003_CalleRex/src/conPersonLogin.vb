''' <summary>
''' Shows a person's login name and login activation state on a tab page and refreshes them when the
''' monitored person object is modified. The constructor stores the person monitor and tab control.
''' Initialise must then be called once to register the handlers and the modification monitor and to
''' fill the controls. When the tab tagged with this person's WorkUID is removed, the control
''' unregisters itself and disposes.
''' </summary>
Public Class conPersonLogin

#Region "Fields - General"

    ''' <summary>
    ''' Makes Initialise run its registrations only once, so the monitor and handler are never added
    ''' twice.
    ''' </summary>
    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Private CurrentPerson As PersonClass = Nothing
    Private CurrentPersonMonitor As ObjectMonitorClass = Nothing

    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing

#End Region

#Region "Eventhandlers"

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab

        ' RemovedTab fires for every tab in the panel, so only the tab whose tag matches this
        ' person tears the control down; for example, WorkUID 42 matches only the tag "42".
        If TempTabTag = CurrentPerson.WorkUID.ToString Then

            EventMonitorClass.RemoveMonitors(Me)

            UI.RemoveSplitContainerHandler(Me)

            ' Clearing the WithEvents fields detaches their Handles-based event handlers before
            ' the control is disposed.
            UI = Nothing
            DB = Nothing
            TabPanel = Nothing

            Me.Dispose()

        End If

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bEditLoginInfos.Visible = TempEnabled
    End Sub

#End Region

#Region "Methods"

    Public Sub Initialise()
        If Initialised = False Then
            Initialised = True

            ' Needs a monitor passed to the constructor; without one CurrentPersonMonitor is
            ' Nothing and this line throws.
            Me.CurrentPerson = DirectCast(Me.CurrentPersonMonitor.MonitoredObject, PersonClass)

            ' Applies the current edit mode right away, since the handler otherwise runs only when
            ' UI raises EditModeChanged.
            EditModeChanged(Prg.EditMode)

            UI.AddSplitContainerHandler(Me)

            SetAccessUI(Prg.CurrentSalesRep.Access)

            ' Routes modification notifications for this WorkUID to ModifiedObjectDelegate.
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentPerson.WorkUID, "CurrentPerson", True)

            ShowLoginInfo()
        End If

    End Sub

    Public Sub ShowLoginInfo()

        General.FillTextControlsWithDataByTag(Me, CurrentPerson)

        ' For ID 7 and login name "abc", this shows "7-abc".
        tLoginName.Text = CurrentPerson.ID & "-" & CurrentPerson.LoginName
        chActive.Checked = CurrentPerson.LoginActivated
    End Sub

#End Region

#Region "Object modification handlers"

    Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ' Only notifications for PersonClass objects are handled, and all others are ignored.
        Select Case TempObjectName
            Case "DBClasses.PersonClass"
                ProcessModifiedObjectLoginInfo(TempWorkUID, TempParentWorkUID, TempData)
        End Select
    End Sub

    Private Sub ProcessModifiedObjectLoginInfo(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempData As Object)
        ' Replaces the shown person with the object carried by the notification before the
        ' controls are redrawn.
        Me.CurrentPerson = DirectCast(TempData, PersonClass)

        ShowLoginInfo()
    End Sub

#End Region

#Region " Add Handler "

    Sub New(Optional ByRef TempPersonMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If IsNothing(TempPersonMonitor) = False Then
            Me.CurrentPersonMonitor = TempPersonMonitor
            Me.CurrentPerson = DirectCast(TempPersonMonitor.MonitoredObject, PersonClass)

            Me.TabPanel = TempTabPanel
        End If

    End Sub

#End Region

#Region " Web Form Designer Generated Code "

    Private Sub conPersonClubMemberInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub chActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chActive.CheckedChanged
        ' Puts the checkbox back to the stored value, so clicking it never changes the login state
        ' directly.
        chActive.Checked = CurrentPerson.LoginActivated
    End Sub

    Private Sub bEditLoginInfos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditLoginInfos.Click
        Dim TempCollection As New Collection

        ' The keys "Object" and "SubObject" tell StartFlowEdit which object to edit and which part
        ' of it.
        TempCollection.Add(Me.CurrentPerson, "Object")
        TempCollection.Add("LoginInfos", "SubObject")

        Me.UI.StartFlowEdit(Me, TempCollection)
    End Sub

#End Region

End Class
