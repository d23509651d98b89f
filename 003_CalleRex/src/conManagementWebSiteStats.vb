''' <summary>
''' Runs the website statistics screen: the year and month pickers set a current period, and each
''' show button opens a tab page in tabcontrolStats for that period, or brings back the one already
''' open. Initialise must be called once to load the business's website and fill the year list, and
''' later calls do nothing. Each show button builds a tag from CurrentYear and CurrentMonth and asks
''' General.SelectTabByTag for a matching tab. Only when that returns Nothing does it call the
''' matching AddTab method, which must register the same tag so that the next click finds the tab.
''' Agent tabs raise GetAgentActivity, which opens one activity tab per agent and period, and their
''' Closed event detaches both handlers again.
''' </summary>
Public Class conManagementWebSiteStats

    ''' <summary>
    ''' Set before any loading starts, so a second call to Initialise returns at once, even if the
    ''' first one failed partway.
    ''' </summary>
    Private Initialized As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    ''' <summary>
    ''' Loaded in Initialise and handed to the agents and excluded-agents tabs when they are built,
    ''' so tabs that already exist keep the value they were given.
    ''' </summary>
    Public CurrentWebSite As DBClasses.WebSiteClass = Nothing

    ''' <summary>
    ''' Written only by SetCurrentDate and read by every show button to build tab tags. An empty
    ''' string means all years, or all months of the year.
    ''' </summary>
    Private CurrentYear As Object = ""
    Private CurrentMonth As Object = ""

    Public Sub Initialise()

        If (Initialized = False) Then

            Initialized = True

            '| Get current Web Site. |'
            Dim WebSiteUID As Long = 0
            ' The business's "WebSite.WorkUID" property names the website whose statistics are
            ' shown.
            WebSiteUID = Prg.DB.GetPropertyValue("Business", Prg.DB.Business.WorkUID, "WebSite.WorkUID")
            CurrentWebSite = Prg.DB.ProcessDataRequestGetWebSite(WebSiteUID)

            ' Calls the same methods that DB.UpdateAccess and UI.EditModeChanged reach later, so
            ' the start-up state goes through the same path as later changes.
            SetAccessUI(Prg.CurrentSalesRep.Access)
            EditModeChanged(Prg.EditMode)

            '| Show current date. |'
            SetCurrentDate(Format(Now.Year, "0000"), Format(Now.Month, "00"))

            ' Only years are loaded here; the months list fills only when a year is picked in
            ' comboYears.
            GetStatsYears()

        End If

    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

    Private Sub GetStatsYears()

        ' The new list is replaced by the one GetYears returns; called from Initialise and from
        ' the refresh button.
        Dim BufferList As New List(Of String)

        BufferList = Prg.DB.WebStats.GetYears()
        General.FillListBoxWithList(BufferList, comboYears, True)

    End Sub

    '| Add Tab Top Ranked Products |'
    Private Sub AddTabStatsTopProducts(TempYear As String, TempMonth As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsTopProducts

        ' The caller's cursor is kept and put back after the page is registered, so the wait
        ' cursor shows while the tab control is built.
        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        tabcontrol = New tabPageWebStatsTopProducts(TempTabPage, tabcontrolStats, Nothing)

        ' The second string passed to TabAddTabPage is the tag that bShowTopProducts_Click
        ' searches for. For year YYYY and month MM it is "Products YYYY/MM", and with both empty
        ' it is "Products /", so each period gets its own tab.
        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth

        '| Name Tab Page and TabControl Page |'
        UI.TabAddTabPage(TempTabPage, Prg.Language.Translate("Products") & " " & TempYear & "/" & TempMonth, "Products " & TempYear & "/" & TempMonth, _
                         tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |'
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        ' Saved split positions are applied only after the control has been placed on its page and
        ' registered.
        General.LoadControlSplitPositions(tabcontrol)

    End Sub

    '| Add Tab Top Viewed Properties |'
    Private Sub AddTabStatsTopProperties(TempYear As String, TempMonth As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsTopProperties

        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        tabcontrol = New tabPageWebStatsTopProperties(TempTabPage, tabcontrolStats, Nothing)

        ' Both the display text and the tag are the untranslated "Properties YYYY/MM" form, and
        ' the tag matches bShowTopViewedProperties_Click.
        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth

        '| Name Tab Page and TabControl Page |'
        UI.TabAddTabPage(TempTabPage, "Properties " & TempYear & "/" & TempMonth, "Properties " & TempYear & "/" & TempMonth, _
                         tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |' 
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        General.LoadControlSplitPositions(tabcontrol)

    End Sub

    '| Add Tab Locations |'
    Private Sub AddTabStatsLocations(TempYear As String, TempMonth As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsLocations

        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        tabcontrol = New tabPageWebStatsLocations(TempTabPage, tabcontrolStats, Nothing)

        ' The tag "Locations YYYY/MM" must match the one built in bShowLocations_Click.
        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth

        '| Name Tab Page and TabControl Page |'
        UI.TabAddTabPage(TempTabPage, Prg.Language.Translate("Locations") & " " & TempYear & "/" & TempMonth, "Locations " & TempYear & "/" & TempMonth, _
                         tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |' 
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        General.LoadControlSplitPositions(tabcontrol)

    End Sub

    '| Add Tab Visits |'
    Private Sub AddTabStatsVisits(TempYear As String, TempMonth As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsVisits

        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        ' This constructor can throw, so bShowVisits_Click wraps the whole call and resets the
        ' cursor itself.
        tabcontrol = New tabPageWebStatsVisits(TempTabPage, tabcontrolStats, Nothing)

        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth

        '| Name Tab Page and TabControl Page |'
        UI.TabAddTabPage(TempTabPage, Prg.Language.Translate("Visits") & " " & TempYear & "/" & TempMonth, "Visits " & TempYear & "/" & TempMonth, _
                         tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |' 
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        General.LoadControlSplitPositions(tabcontrol)

    End Sub

    '| Add Tab Agents |'
    Private Sub AddTabAgents(TempYear As String, TempMonth As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsAgents

        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        tabcontrol = New tabPageWebStatsAgents(TempTabPage, tabcontrolStats, Nothing)

        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth
        ' Unlike the product, property, location and visit tabs, the agents tab also gets the
        ' current website.
        tabcontrol.CurrentWebSite = CurrentWebSite

        '| Name Tab Page and TabControl Page |'
        Dim DateDetails As String = ""

        '| Update Date Details |'
        If (TempMonth <> "") Then

            DateDetails = TempYear & "/" & TempMonth

        Else

            DateDetails = TempYear

        End If
        ' An empty year wins over any month, so the tag is "Agents " with a trailing space. Year
        ' only gives "Agents YYYY", and both give "Agents YYYY/MM". bShowAgentsMonth_Click repeats
        ' this rule, and both must change together.
        If (TempYear = "") Then DateDetails = ""

        UI.TabAddTabPage(TempTabPage, "Agents " & DateDetails, "Agents " & DateDetails, _
                         tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |' 
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        General.LoadControlSplitPositions(tabcontrol)

        '| Handlers |'
        AddHandler tabcontrol.GetAgentActivity, AddressOf GetAgentActivityHandler
        ' Attached only after the tab exists. TabWebStatsAgentsClosed removes both handlers when
        ' the tab closes.
        AddHandler tabcontrol.Closed, AddressOf TabWebStatsAgentsClosed

    End Sub

    '| Add Tab Agent Activity |'
    Private Sub AddTabAgentActivity(TempYear As String, TempMonth As String, TempAgent As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsAgentActivity

        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        tabcontrol = New tabPageWebStatsAgentActivity(TempTabPage, tabcontrolStats, Nothing)

        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth
        ' The agent comes from the GetAgentActivity event raised by an agents or excluded-agents
        ' tab.
        tabcontrol.CurrentAgent = TempAgent

        '| Name Tab Page and TabControl Page |'
        Dim TabName As String = ""

        TabName = TempAgent
        ' Agent names longer than 35 characters are cut to 35 plus "...", so a 50-character agent
        ' gives a 38-character name for display. The tag is built from the full agent with the
        ' year and month, as in GetAgentActivityHandler, so each agent and period has its own
        ' tab.
        If (TabName.Length > 35) Then TabName = TabName.Substring(0, 35) & "..."

        UI.TabAddTabPage(TempTabPage, Prg.Language.Translate("Activity") & " " & TabName, "Activity " & TempYear & "/" & TempMonth & " " & TempAgent, _
                            tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |' 
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        General.LoadControlSplitPositions(tabcontrol)

    End Sub

    '| Add Tab Excluded Agents |'
    Private Sub AddTabExcludedAgents(TempYear As String, TempMonth As String, TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim tabcontrol As tabPageWebStatsExcludedAgents

        Dim CursorTemp As Cursor = Cursor
        Cursor = Cursors.WaitCursor

        tabcontrol = Nothing
        ' The tag is fixed, so one excluded-agents tab serves every period. Its year and month are
        ' set only when it is first built.
        tabcontrol = New tabPageWebStatsExcludedAgents(TempTabPage, tabcontrolStats)

        tabcontrol.CurrentWebSite = CurrentWebSite
        tabcontrol.CurrentYear = TempYear
        tabcontrol.CurrentMonth = TempMonth

        '| Name Tab Page and TabControl Page |'
        UI.TabAddTabPage(TempTabPage, "Excluded Agents", "Excluded Agents", _
                         tabcontrolStats, Nothing, tabcontrol)

        Cursor = CursorTemp

        '| Select Tab |' 
        If (TempSelectTab = True) Then tabcontrolStats.SelectTab(TempTabPage)

        General.LoadControlSplitPositions(tabcontrol)

        '| Handlers |'
        AddHandler tabcontrol.GetAgentActivity, AddressOf GetAgentActivityHandler
        AddHandler tabcontrol.Closed, AddressOf TabWebStatsExcludedAgentsClosed

    End Sub

    '| Set Current Date |'
    Private Sub SetCurrentDate(TempYear As String, TempMonth As String)

        ' Only this method sets the period, and the label always matches it.
        CurrentYear = TempYear
        CurrentMonth = TempMonth

        ' For an empty year the label shows "**** / **", for an empty month "YYYY / **", and
        ' otherwise "YYYY / MM".
        If (CurrentYear = "") Then

            lCurrentDate.Text = "**** / **"

        ElseIf (CurrentMonth = "") Then

            lCurrentDate.Text = CurrentYear + " / **"

        Else

            lCurrentDate.Text = CurrentYear + " / " + CurrentMonth

        End If

    End Sub

    '| Get Agent Activity |'
    Private Sub GetAgentActivityHandler(TempAgent As String, TempYear As String, TempMonth As String)

        '| Show Tab In Tab Control, or Add a new Tab in Tab Control |'
        Dim TabName As String = ""

        TabName = TempAgent
        ' This truncates as AddTabAgentActivity does. The lookup key is built from the full agent
        ' with the year and month, matching the tag set there.
        If (TabName.Length > 35) Then TabName = TabName.Substring(0, 35) & "..."

        ' The tag must be built exactly as in AddTabAgentActivity, with the full agent, or each
        ' click would add a duplicate tab.
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, "Activity " & TempYear & "/" & TempMonth & " " & TempAgent)
        Dim tabcontrol As tabPageWebStatsAgentActivity

        If IsNothing(TabPage) Then

            ' Only reached when no tab carries this agent and period, so each pair opens a single
            ' tab.
            AddTabAgentActivity(TempYear, TempMonth, TempAgent, True)

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, "Activity " & TempYear & "/" & TempMonth & " " & TempAgent)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

    '| Handlers |'
    Private Sub TabWebStatsAgentsClosed(ByRef TempTabPage As tabPageWebStatsAgents)

        ' Removing both handlers stops this screen from receiving further events from a closed
        ' agents tab.
        RemoveHandler TempTabPage.GetAgentActivity, AddressOf GetAgentActivityHandler
        RemoveHandler TempTabPage.Closed, AddressOf TabWebStatsAgentsClosed

    End Sub
    Private Sub TabWebStatsExcludedAgentsClosed(ByRef TempTabPage As tabPageWebStatsExcludedAgents)

        ' This does the same for the excluded-agents tab, whose handlers were attached in
        ' AddTabExcludedAgents.
        RemoveHandler TempTabPage.GetAgentActivity, AddressOf GetAgentActivityHandler
        RemoveHandler TempTabPage.Closed, AddressOf TabWebStatsExcludedAgentsClosed

    End Sub

    Private Sub conManagementWebSiteStats_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Clears any pages set up at design time, so the control holds only tabs added at run
        ' time.
        tabcontrolStats.TabPages.Clear()
        tabcontrolStats.ImageList = TabImages

    End Sub

    Private Sub bDatesRefresh_Click(sender As Object, e As EventArgs) Handles bDatesRefresh.Click

        ' The button is disabled while the year list reloads and enabled again afterwards.
        bDatesRefresh.Enabled = False
        GetStatsYears()
        bDatesRefresh.Enabled = True

    End Sub

    Private Sub comboYears_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboYears.SelectedIndexChanged

        Dim BufferList As New List(Of String)
        ' Each month is prefixed with the selected year and " / ", so items read "YYYY / MM".
        BufferList = Prg.DB.WebStats.GetMonths(comboYears.SelectedItem)
        ' The same list is passed as source and target, so the prefixed months replace the plain
        ' ones.
        General.CopyListToList(BufferList, BufferList, comboYears.SelectedItem + " / ", "")
        General.FillListBoxWithList(BufferList, comboYearsAndMonths, True)

    End Sub

    Private Sub bAllYears_Click(sender As Object, e As EventArgs) Handles bAllYears.Click

        ' Empty year and month select all years, and later tabs are tagged for that.
        SetCurrentDate("", "")

    End Sub

    Private Sub bSetYear_Click(sender As Object, e As EventArgs) Handles bSetYear.Click

        ' Only the year is set, and the month is cleared even if one was chosen before.
        SetCurrentDate(comboYears.SelectedItem, "")

    End Sub

    Private Sub bSetYearAndMonth_Click(sender As Object, e As EventArgs) Handles bSetYearAndMonth.Click

        If comboYearsAndMonths.SelectedItem Is Nothing Then Exit Sub

        Dim TempMonth As String = ""
        ' The month is read by position from the "YYYY / MM" format: index 7 follows the
        ' four-digit year and " / ", so "YYYY / 05" gives "05". The year comes from comboYears,
        ' whose selection built this list.
        TempMonth = comboYearsAndMonths.SelectedItem.ToString.Substring(7, 2)

        SetCurrentDate(comboYears.SelectedItem, TempMonth)

    End Sub

    Private Sub bShowTopProducts_Click(sender As Object, e As EventArgs) Handles bShowTopViewedProducts.Click

        ' This must match the tag set in AddTabStatsTopProducts.
        Dim TabName As String = "Products " + CurrentYear + "/" + CurrentMonth
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, TabName)
        Dim tabcontrol As tabPageWebStatsTopProducts

        ' SelectTabByTag returns Nothing when no tab has this tag; an existing tab is reused.
        If IsNothing(TabPage) Then

            AddTabStatsTopProducts(CurrentYear, CurrentMonth, True)

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, TabName)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

    Private Sub bShowTopViewedProperties_Click(sender As Object, e As EventArgs) Handles bShowTopViewedProperties.Click

        Dim TabName As String = "Properties " + CurrentYear + "/" + CurrentMonth
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, TabName)
        Dim tabcontrol As tabPageWebStatsTopProperties

        If IsNothing(TabPage) Then

            AddTabStatsTopProperties(CurrentYear, CurrentMonth, True)

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, TabName)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

    Private Sub bShowLocations_Click(sender As Object, e As EventArgs) Handles bShowLocations.Click

        Dim TabName As String = "Locations " + CurrentYear + "/" + CurrentMonth
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, TabName)
        Dim tabcontrol As tabPageWebStatsLocations

        If IsNothing(TabPage) Then

            AddTabStatsLocations(CurrentYear, CurrentMonth, True)

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, TabName)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

    Private Sub bShowVisits_Click(sender As Object, e As EventArgs) Handles bShowVisits.Click

        Dim TabName As String = "Visits " + CurrentYear + "/" + CurrentMonth
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, TabName)
        Dim tabcontrol As tabPageWebStatsVisits

        If IsNothing(TabPage) Then

            ' Mono's chart control (DataVisualization) throws in the tab's InitializeComponent; the
            ' other statistics tabs go on working.
            Try
                AddTabStatsVisits(CurrentYear, CurrentMonth, True)
            Catch ex As Exception
                ' The failed AddTabStatsVisits call never reached its cursor restore, so it is set
                ' back here, and the error is logged rather than thrown.
                Cursor = Cursors.Default
                Prg.ErrorManager.AddError("conManagementWebSiteStats->bShowVisits_Click: " & ex.Message)
                ' Leaving here skips the tag lookup, since no tab was registered.
                Exit Sub
            End Try

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, TabName)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

    Private Sub bShowAgentsMonth_Click(sender As Object, e As EventArgs) Handles bShowAgentsMonth.Click

        Dim TabYear As String = ""
        If (CurrentMonth <> "") Then
            TabYear = CurrentYear + "/" + CurrentMonth
        Else
            TabYear = CurrentYear
        End If
        ' This must build the same tag as AddTabAgents; an empty year wins over any month.
        If (CurrentYear = "") Then TabYear = ""

        Dim TabName As String = "Agents " & TabYear
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, TabName)
        Dim tabcontrol As tabPageWebStatsAgents

        If IsNothing(TabPage) Then

            AddTabAgents(CurrentYear, CurrentMonth, True)

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, TabName)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

    Private Sub bShowExcludedAgents_Click(sender As Object, e As EventArgs) Handles bShowExcludedAgents.Click

        ' The tag does not depend on the period, so the button brings back the one excluded-agents
        ' tab once it exists.
        Dim TabName As String = "Excluded Agents"
        Dim TabPage As TabPage = General.SelectTabByTag(tabcontrolStats, TabName)
        Dim tabcontrol As tabPageWebStatsExcludedAgents

        If IsNothing(TabPage) Then

            ' The current period is passed only when the tab is first created.
            AddTabExcludedAgents(CurrentYear, CurrentMonth, True)

            '| New Tab As Been Added, so Find Tab and Show It |'
            TabPage = General.FindTabByTag(tabcontrolStats, TabName)
            tabcontrol = TabPage.Controls(0)

        End If

    End Sub

End Class
