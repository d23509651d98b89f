''' <summary>
''' Hosts a tab control of inventory reports, one tab per year. Initialise prepares the tab control
''' once and puts the current year in the year combo. Clicking the get button either brings forward
''' the tab already open for the selected year or builds a new tabReportsInventoryYear tab for it.
''' Tabs are matched by the tag "Inventory &lt;year&gt;", so the click handler's lookup and the tag
''' given in AddTabReportsInventoryYear must stay identical. UI and DB are the shared program
''' objects, and their events reach this control through WithEvents.
''' </summary>
Public Class conManagementReportsInventory

    '=========================================================================
    '   Class :    conManagementReportsInventory
    '=========================================================================

#Region "General"
    ''' <summary>
    ''' Set on the first Initialise call so the tab clearing and year seeding are not repeated.
    ''' </summary>
    Private Initialized As Boolean = False
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below subscribe to the shared objects' events.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
#End Region

#Region "Public"
    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True
            ' Removes any design-time pages so the control holds only year tabs added at run time.
            tabControl.TabPages.Clear()
            tabControl.ImageList = TabImages
            ' Applies the current rep's access list through the same handler that DB.UpdateAccess
            ' calls later.
            SetAccessUI(Prg.CurrentSalesRep.Access)
            EditModeChanged(Prg.EditMode)

            ' The "0000" format gives a four-digit year string, e.g. 2024 becomes "2024". It is
            ' the only entry, and selecting index 0 makes sure the button always has a year to
            ' read.
            comboYears.Items.Add(Format(Now.Year, "0000"))
            comboYears.SelectedIndex = 0
        End If
    End Sub
#End Region

#Region "Private"
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   GetYears
    '----------------------------------------------------------------------------------------------------
    Private Sub GetYears()
        '--- Variables ---
        Dim MyList As New List(Of String)

        ' Get Years
        MyList = Prg.DB.RequestInvoicesData("[GetYears]", "")
        MyList = General.InverseList(MyList)
        General.FillListBoxWithList(MyList, comboYears, True)
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   AddTabReportsInventoryYear
    '----------------------------------------------------------------------------------------------------
    Private Sub AddTabReportsInventoryYear(ByVal TempYear As String, ByVal TempSelectTab As Boolean)
        '--- Variables ---
        Dim MyTabP As New TabPage
        ' Built only after the tab page exists, because the year control is given that page and
        ' the tab control.
        Dim MyYear As tabReportsInventoryYear = Nothing

        ' Set Wait Cursor
        Dim LastCursor = Cursor
        ' The previous cursor is kept so it can be put back once the tab has been created and
        ' added.
        Cursor = Cursors.WaitCursor

        ' Create Tab
        MyYear = New tabReportsInventoryYear(MyTabP, tabControl, Nothing)
        MyYear.CurrentYear = TempYear

        ' Add Tab to Tabpages
        UI.TabAddTabPage(MyTabP, Prg.Language.Translate("Inventory") & " " & TempYear, "Inventory " & TempYear, tabControl, Nothing, MyYear)

        ' Set Previous Cursor
        Cursor = LastCursor

        ' Select Tab
        If TempSelectTab Then tabControl.SelectTab(MyTabP)

        ' Load Control
        General.LoadControlSplitPositions(MyYear)
    End Sub
#End Region

#Region "Events"
    Private Sub conManagementReportsTaxes_Load(sender As Object, e As System.EventArgs)
        EditModeChanged(Prg.EditMode)
    End Sub

    ''' <summary>
    ''' With "2024" selected, the tag is "Inventory 2024", the same tag AddTabReportsInventoryYear
    ''' passes to TabAddTabPage. This is why a second click selects the existing tab instead of
    ''' adding a duplicate.
    ''' </summary>
    Private Sub bGetInventory_Click(sender As Object, e As System.EventArgs) Handles bGetInventory.Click
        ' Select Tab
        Dim TabTag As String = "Inventory " + comboYears.SelectedItem
        ' The result is tested for Nothing below to decide whether a new tab must be built.
        Dim MyTab = General.SelectTabByTag(tabControl, TabTag)

        ' If Tab is nothing
        If IsNothing(MyTab) Then
            ' Add Tab
            AddTabReportsInventoryYear(CType(comboYears.SelectedItem, String), True)

            ' Find Tab
            MyTab = General.FindTabByTag(tabControl, TabTag)

            ' Get Tab UC
            Dim TempUC As tabReportsInventoryYear = MyTab.Controls.Item(0)
        End If
    End Sub
#End Region

End Class
