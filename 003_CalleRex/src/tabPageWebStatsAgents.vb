''' <summary>
''' Shows the user agents recorded for one web site in CurrentYear and CurrentMonth. The user can
''' hide agents by adding them to the site's exclusion list, or pass one chosen agent out through
''' the GetAgentActivity event. Loading the control runs Initialise once, which reloads the web
''' site, fills the list from the web stats store and then registers for change notices on that
''' site. CurrentAgents keeps the unfiltered agent list, so a site change can rebuild the list box
''' against the new exclusions without querying again. Closing the owning tab removes the monitors,
''' saves splitter positions, raises Closed and disposes the control.
''' </summary>
Public Class tabPageWebStatsAgents

    ''' <summary>
    ''' Set on the first Initialise so a repeated Load does not add a second wait panel or register
    ''' a second monitor.
    ''' </summary>
    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private CurrentDate As String

    ''' <summary>
    ''' Both must be set before the control loads, since GetAgents queries with them and
    ''' GetAgentActivity passes them on.
    ''' </summary>
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""

    Public Event GetAgentActivity(ByVal TempAgent As String, ByVal TempYear As String, ByVal TempMonth As String)

    Public Event Closed(ByRef TempTabPage As tabPageWebStatsAgents)

    Public CurrentWebSite As DBClasses.WebSiteClass = Nothing
    ''' <summary>
    ''' Every agent returned for the period, excluded ones included; filled in GetAgents and read
    ''' back whenever the site changes.
    ''' </summary>
    Private CurrentAgents As New List(Of String)


    Public Sub Initialise()
        'Loads the class and fills the dropdowns
        If Initialised = False Then
            Initialised = True
            AddWaitPanel()
            ShowWaitPanel()

            ' CurrentWebSite must already hold a site before loading, as only its WorkUID is used
            ' to fetch a fresh copy.
            CurrentWebSite = Prg.DB.ProcessDataRequestGetWebSite(CurrentWebSite.WorkUID)

            GetAgents()
            ' Registered after the list is filled, so ModifiedObjectDelegate finds CurrentAgents
            ' already loaded.
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentWebSite.WorkUID, "CurrentWebSite", True)
        End If
    End Sub
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub
    ''' <summary>
    ''' Runs for every tab removed from the parent control; the tag comparison keeps other tabs
    ''' closing from tearing down this page.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        'Check whether our tab is being closed
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then
            'Remove monitors
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)

            'Save then screen's splitter positions
            General.SaveControlSplitPositions(Me)

            ' Closed is raised before Dispose so handlers still receive a live control.
            RaiseEvent Closed(Me)
            Me.Dispose()
        End If
    End Sub

    Private Sub AddWaitPanel()
        'Add wait panel
        Dim TempWaitPanel As New conWaitPanel
        ' ShowWaitPanel and HideWaitPanel find the panel again by this name.
        TempWaitPanel.Name = "WaitPanel"
        With TempWaitPanel
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(TempWaitPanel)
    End Sub
    Private Sub ShowWaitPanel()
        Dim TempWaitPanel As conWaitPanel = DirectCast(General.GetControlByName(Me, "WaitPanel"), conWaitPanel)
        TempWaitPanel.BringToFront()
    End Sub
    Private Sub HideWaitPanel()
        'Hide wait panel
        Dim TempWaitPanel As conWaitPanel = DirectCast(General.GetControlByName(Me, "WaitPanel"), conWaitPanel)
        TempWaitPanel.Hide()
    End Sub

    Private Sub GetAgents()
        'Get all the agents seen this year/month
        Dim TempList As New List(Of String)
        TempList = Prg.DB.WebStats.GetAgents(CurrentYear, CurrentMonth)
        'Make a copy
        General.CopyListToList(TempList, CurrentAgents)
        'Remove excluded agents
        For Each Line As String In CurrentWebSite.ExcludedAgents
            If TempList.Contains(Line) Then
                TempList.Remove(Line)
            End If
        Next
        'Load list
        General.FillListBoxWithList(TempList, listAgents)
        HideWaitPanel()
    End Sub


#Region "Modified Object Monitoring"

    ''' <summary>
    ''' Field initialisers run before the constructor body, so the delegate exists by the time
    ''' Initialise hands it to the monitor.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        'See which object has been updated
        Select Case TempObjectName
            Case "DBClasses.WebSiteClass"
                CurrentWebSite = DirectCast(TempData, DBClasses.WebSiteClass)

                'Update list
                Dim T As New List(Of String)
                ' Starts from the full unfiltered list so agents taken off the exclusion list
                ' reappear. For example, with CurrentAgents a, b, c, the box showing a and c, and
                ' new exclusions of c only: b is added, T becomes a and b, and c is removed from
                ' the box.
                General.CopyListToList(CurrentAgents, T, , )
                'Add anything in the new list, but didn't previously exist
                For Each Line As String In T
                    If Not listAgents.Items.Contains(Line) Then listAgents.Items.Add(Line)
                Next
                'Remove excluded agents
                For Each line As String In CurrentWebSite.ExcludedAgents
                    If T.Contains(line) Then T.Remove(line)
                Next

                'Remove items which have been deducted
                For I As Integer = listAgents.Items.Count - 1 To 0 Step -1
                    If Not T.Contains(listAgents.Items(I)) Then
                        listAgents.Items.Remove(listAgents.Items(I))
                    End If
                Next


        End Select
    End Sub

#End Region

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempDate As String = "")

        'This call is required by the designer.
        InitializeComponent()

        TabPageParent = TempTabPageParent
        ' Assigning the WithEvents field hooks RemovedTab, which drives Close.
        TabPageParentParent = TempTabPageParentParent
        CurrentDate = TempDate

    End Sub

    Private Sub tabPageProduct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialise()
    End Sub

    Private Sub listAgents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listAgents.SelectedIndexChanged
        ' With several items selected, SelectedItem gives the first of them.
        tAgent.Text = listAgents.SelectedItem
        bExcludeAgent.Enabled = True

        ' The activity event carries a single agent, so the button is enabled only for exactly one
        ' selection.
        If listAgents.SelectedItems.Count = 1 Then
            bGetAgentActivity.Enabled = True
        Else
            bGetAgentActivity.Enabled = False
        End If
    End Sub


    Private Sub bGetAgentActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetAgentActivity.Click
        RaiseEvent GetAgentActivity(listAgents.SelectedItem, CurrentYear, CurrentMonth)
    End Sub

    Private Sub bExcludeAgent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bExcludeAgent.Click
        ' Nothing is edited unless the lock is obtained, and the lock is released right after the
        ' edit request is sent.
        If Prg.DB.Lock(CurrentWebSite.WorkUID) Then
            bExcludeAgent.Enabled = False
            bGetAgentActivity.Enabled = False

            Dim EditLines As New List(Of String)
            Dim Properties As Collection = Nothing
            Properties = DBClasses.DBClasses.GetShortProperties(CurrentWebSite)

            'Update Excluded
            Dim NewExcludedAgents As New List(Of String)
            For Each Line As String In CurrentWebSite.ExcludedAgents
                NewExcludedAgents.Add(Line)
            Next
            For Each obj As Object In listAgents.SelectedItems
                NewExcludedAgents.Add(obj)
            Next


            'Build edit request
            EditLines.Add("=" & Properties("ExcludedAgents").ToString)
            ' The list sent holds the existing exclusions plus every selected agent, so the whole
            ' exclusion list goes in one edit. The list box itself is not changed here.
            EditLines.Add(General.EncodeMessage(NewExcludedAgents))

            'Send request
            DB.ObjectEdited(CurrentWebSite.WorkUID, EditLines)

            'Unlock web site
            Prg.DB.UnLock(CurrentWebSite.WorkUID)
        Else
            'Could not lock web site - let user know
            MsgBox(Prg.Language.Translate("Could not lock item, try again later."))
        End If
    End Sub

    Private Sub bFindBots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFindBots.Click
        ' Cleared first so only matching agents end up selected.
        listAgents.SelectedItems.Clear()

        For I As Integer = 0 To listAgents.Items.Count - 1
            ' Matching is on the lower-cased text, so "MyBot/1.0" matches "bot". Each SetSelected
            ' fires SelectedIndexChanged, which leaves the activity button disabled once more than
            ' one agent is selected.
            If listAgents.Items(I).tolower.contains("bot") Or listAgents.Items(I).tolower.contains("crawler") Or listAgents.Items(I).tolower.contains("spider") Then
                listAgents.SetSelected(I, True)
            End If
        Next
    End Sub
End Class
