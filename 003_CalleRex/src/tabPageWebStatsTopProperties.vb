' A tab page that, on first load, covers itself with a wait panel and asks the database layer for
' the most viewed properties of CurrentYear and CurrentMonth. The request is a "WebStats" custom
' search whose parameters are encoded lists nested inside one another. The reply comes back
' through a delegate, which deserializes the rows, fills the grid and hides the wait panel. The
' page also watches its tab control's removal event so it can clean up and dispose itself when its
' own tab closes.
Imports System.Management
Imports Microsoft.Win32

Public Class tabPageWebStatsTopProperties
    ''' <summary>
    ''' Guards Initialise so the panel setup and search run once, even if Initialise is called again
    ''' after Load.
    ''' </summary>
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private CurrentDate As String
    ''' <summary>
    ''' Both values are read only when the search is built, so callers must set them before the page
    ''' loads.
    ''' </summary>
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""
    Private ObjDelegate_GotGetMostViewedPropertiesDelegate As New Delegate_GotGetMostViewedPropertiesDelegate(AddressOf GotGetMostViewedPropertiesDelegate)

    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            ' The panel must be added first, because ShowWaitPanel and HideWaitPanel find it by
            ' the name "WaitPanel".
            AddWaitPanel()

            ShowWaitPanel()
            GetMostViewedProperties()

        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        ' Every tab removal raises this event, so only act when the removed tab's tag matches the
        ' tag of this page's own tab.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then

            ' Monitors and split handlers are released and split positions saved before Dispose,
            ' while the controls still exist.
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            General.SaveControlSplitPositions(Me)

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
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        WaitPanel.BringToFront()
    End Sub

    Private Sub HideWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing
        WaitPanel = General.GetControlByName(Me, "WaitPanel")
        WaitPanel.Hide()
    End Sub


    Private Sub GetMostViewedProperties()

        Dim ObjSearch As New DBClasses.SearchClass
        ' With no work UID nothing is requested, so the wait panel stays in front.
        ObjSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(ObjSearch.WorkUID) Then
            ObjSearch.CustomSearch = "WebStats"

            Dim CustomSearchParameter As New List(Of String)
            CustomSearchParameter.Add("Get Most Viewed Properties")

            Dim SearchParameters As New List(Of String)
            SearchParameters.Add(CurrentYear)
            SearchParameters.Add(CurrentMonth)
            ' The second element is itself an encoded list of year then month, for example ["2",
            ' "5"] for month 5 of year 2.
            CustomSearchParameter.Add(General.EncodeMessage(SearchParameters))

            ObjSearch.CustomSearchParameter = General.EncodeMessage(CustomSearchParameter)
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", ObjSearch, Me, ObjDelegate_GotGetMostViewedPropertiesDelegate)
        End If
    End Sub


    Delegate Sub Delegate_GotGetMostViewedPropertiesDelegate(ByRef TempData As Collection)
    Private Sub GotGetMostViewedPropertiesDelegate(ByRef TempData As Object)
        ' "Data" holds a serialized list in which each Collection is one grid row.
        Dim Properties As List(Of Collection) = DirectCast(General.DeSerialize(TempData("Data"), True), List(Of Collection))
        lTotalItemsFound.Text = Properties.Count

        ' The grid is hidden and DoEvents is called so the form repaints before the fill.
        gridResults.Visible = False
        Application.DoEvents()

        gridResults.FillGrid(Properties, "", True)
        gridResults.Visible = True

        HideWaitPanel()
    End Sub

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempDate As String = "")
        InitializeComponent() 'Initialize the designer components
        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent
        CurrentDate = TempDate
    End Sub

    Private Sub tabPageProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialise()
    End Sub

    Private Sub GridResultsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridResults.ButtonClicked
        Select Case TempColName
            Case "colShow"
                UI.UIShowProduct(TempWorkUID, True)
            Case "colClose"
                ' Removes only the selected row from the grid; the fetched data is not changed.
                gridResults.Rows.Remove(gridResults.CurrentRow)
        End Select
    End Sub


End Class
