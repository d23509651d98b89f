''' <summary>
''' A tab page that lists a web site's excluded agents and lets the user restore them or ask for an
''' agent's activity. On first load it shows a wait panel, reloads the site from the database,
''' registers for change notifications on it and fills the list. Later changes to the site arrive
''' through ModifiedObjectDelegate, which merges them into the list. Restoring removes the selected
''' agents from the site under a database lock and sends the edit, while GetAgentActivity is only
''' raised for the host to handle. Removing the parent tab whose tag is "Excluded Agents" tears down
''' the monitors and disposes the page.
''' </summary>
Public Class tabPageWebStatsExcludedAgents
    ''' <summary>
    ''' Guards Initialise so the load work runs only once, even if Load fires again.
    ''' </summary>
    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB


    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    Public Event GetAgentActivity(ByVal TempAgent As String, _
                                  ByVal TempYear As String, _
                                  ByVal TempMonth As String)
    Public Event Closed(ByRef TempTabPage As tabPageWebStatsExcludedAgents)

    Public CurrentWebSite As DBClasses.WebSiteClass = Nothing
    Private CurrentDate As String
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, _
                                                        ByVal TempPropertyName As String, _
                                                        ByVal TempWorkUID As Long, _
                                                        ByVal TempParentWorkUID As Integer, _
                                                        ByRef TempData As Object)
    ''' <summary>
    ''' Created once per page and handed to the event monitor in Initialise as the callback for
    ''' changes to CurrentWebSite.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Public Sub Initialise()

        If Initialised = False Then

            Initialised = True

            AddWaitPanel()
            ShowWaitPanel()


            ' The caller must set CurrentWebSite before Load, because only its WorkUID is read
            ' here to fetch a fresh copy; a Nothing site throws at this point.
            CurrentWebSite = Prg.DB.ProcessDataRequestGetWebSite(CurrentWebSite.WorkUID)
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentWebSite.WorkUID, "CurrentWebSite", True)

            ShowExcludedAgents()

        End If

    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub


    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab

        ' Other tags are ignored, so removing other tabs from the parent control does not tear
        ' down this page.
        If TempTabTag = "Excluded Agents" Then

            EventMonitorClass.RemoveMonitors(Me) ' Must be called first
            UI.RemoveSplitContainerHandler(Me)
            General.SaveControlSplitPositions(Me)

            RaiseEvent Closed(Me)
            ' Closed is raised before Dispose, so handlers still receive a live page.
            Me.Dispose()

        End If

    End Sub

    Private Sub AddWaitPanel()

        Dim WaitPanel As New conWaitPanel
        WaitPanel.Name = "WaitPanel"
        With WaitPanel
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(WaitPanel)

    End Sub

    Private Sub ShowWaitPanel()

        Dim WaitPanel As conWaitPanel = Nothing
        ' Finds the panel by the name that AddWaitPanel gives it, so AddWaitPanel must run first
        ' or this call fails on Nothing.
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        WaitPanel.BringToFront()

    End Sub

    Private Sub HideWaitPanel()

        Dim WaitPanel As conWaitPanel = Nothing
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        ' The panel is only hidden and stays among the child controls.
        WaitPanel.Hide()

    End Sub

    Private Sub ShowExcludedAgents()

        With CurrentWebSite
            General.FillListBoxWithList(.ExcludedAgents, listAgents, False)
        End With

        HideWaitPanel()

    End Sub

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, _
                                       ByVal TempPropertyName As String, _
                                       ByVal TempWorkUID As Long, _
                                       ByVal TempParentWorkUID As Integer, _
                                       ByRef TempData As Object)

        Select Case TempObjectName

            Case "DBClasses.WebSiteClass"

                ' Replaces the cached site with the notified copy, so later restores edit current
                ' data.
                CurrentWebSite = TempData

                ' Check for added agents
                For Each Agent As String In CurrentWebSite.ExcludedAgents
                    ' Adds only agents that are not already listed, so existing entries and their
                    ' selection are kept.
                    If listAgents.Items.Contains(Agent) = False Then
                        listAgents.Items.Add(Agent)
                    End If
                Next

                ' Check for deleted agents
                For i As Integer = listAgents.Items.Count - 1 To 0 Step -1
                    ' The loop runs backward so that removing an item leaves the lower indexes
                    ' valid; for example, with three items, removing index 2 leaves indexes 0 and
                    ' 1 unchanged.
                    If CurrentWebSite.ExcludedAgents.Contains(CStr(listAgents.Items(i))) = False Then
                        listAgents.Items.Remove(listAgents.Items(i))
                    End If
                Next

        End Select

    End Sub

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, _
                   Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent

    End Sub

    Private Sub tabPageWebStatsExcludedAgents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Initialise()

    End Sub

    Private Sub listAgents_SelectedIndexChanged(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles listAgents.SelectedIndexChanged

        tAgent.Text = CStr(listAgents.SelectedItem)
        ' Restore is enabled for any selection, including several items, while activity needs
        ' exactly one because the event carries a single agent.
        bRestoreAgent.Enabled = True

        If listAgents.SelectedItems.Count = 1 Then

            bGetAgentActivity.Enabled = True

        Else

            bGetAgentActivity.Enabled = False

        End If

    End Sub

    Private Sub bGetAgentActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetAgentActivity.Click

        ' CurrentYear and CurrentMonth are set by the host and are empty strings by default.
        RaiseEvent GetAgentActivity(CStr(listAgents.SelectedItem), CurrentYear, CurrentMonth)

    End Sub

    Private Sub bRestoreAgent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRestoreAgent.Click

        If Prg.DB.Lock(CInt(CurrentWebSite.WorkUID)) = True Then

            bRestoreAgent.Enabled = False
            bGetAgentActivity.Enabled = False


            Dim WebSiteAsStrings As New List(Of String)
            Dim ChangedAgents As Collection = Nothing
            With CurrentWebSite

                ' Captured before the removals, so ChangedAgents holds the value of ExcludedAgents
                ' as it was before the edit.
                ChangedAgents = DBClasses.DBClasses.GetShortProperties(CurrentWebSite)

                Dim Agents As New List(Of String)
                For Each SelectedAgent As Object In listAgents.SelectedItems
                    CurrentWebSite.ExcludedAgents.Remove(CStr(SelectedAgent))
                Next

            End With

            ' The edit message is the old value prefixed with "=", followed by the encoded new
            ' list.
            WebSiteAsStrings.Add("=" & ChangedAgents.Item("ExcludedAgents").ToString)
            WebSiteAsStrings.Add(CStr(General.EncodeMessage(CurrentWebSite.ExcludedAgents)))

            DB.ObjectEdited(CurrentWebSite.WorkUID, WebSiteAsStrings)

            ' The list box is not changed here; removed agents leave it only when
            ' ModifiedObjectDelegate sees the updated site.
            Prg.DB.UnLock(CInt(CurrentWebSite.WorkUID))

        Else

            ' When the lock fails, nothing is changed and the buttons keep their state.
            MsgBox(Prg.Language.Translate("Could not lock item, try again later."))

        End If

    End Sub

End Class
