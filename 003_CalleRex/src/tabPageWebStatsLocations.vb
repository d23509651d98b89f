' Shows web-statistics location data for one year and month in two grids, one of locations and one
' of countries. On load, Initialise runs once: it covers the page with a wait panel and sends two
' asynchronous "WebStats" custom searches through the shared DB object, each with a callback
' delegate. Each callback fills its grid and decrements a shared counter of pending searches. The
' callback that brings the counter to zero hides the wait panel and reveals the split container
' that the constructor hid.
Imports DBClasses
Imports VB = Microsoft.VisualBasic

Public Class tabPageWebStatsLocations

    ''' <summary>
    ''' Guards Initialise so a repeated Load does not add a second wait panel or send the searches
    ''' again.
    ''' </summary>
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Private TabPageParent As TabPage = Nothing
    ''' <summary>
    ''' Declared WithEvents so that Close can handle this tab control's RemovedTab event.
    ''' </summary>
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private CurrentDate As String
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""
    ''' <summary>
    ''' Number of searches still waiting for results; the wait panel is hidden only when this
    ''' reaches zero.
    ''' </summary>
    Private WaitPanelCount As Integer = 0
    Private ObjDelegate_GotGetLocationsDelegate As New Delegate_GotGetLocationsDelegate(AddressOf GotGetLocationsDelegate)
    Private ObjDelegate_GotGetCountriesDelegate As New Delegate_GotGetCountriesDelegate(AddressOf GotGetCountriesDelegate)

    Sub Initialise()
        If Initialised = False Then
            Initialised = True

            AddWaitPanel()
            ShowWaitPanel()
            ' Matches the two requests below and is set before either is sent. If a search is
            ' skipped because no work UID came back, its callback never runs and the count stays
            ' above zero.
            WaitPanelCount = 2

            GetLocations()
            GetCountries()

        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab

        ' Every closed tab raises this event, so only the tab whose tag matches this page's own tab
        ' tears it down.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then

            ' These calls run before UI is cleared and the control is disposed, since they use UI
            ' and this control's child layout.
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            ModGeneral.General.SaveControlSplitPositions(Me)
            ' Clearing the WithEvents fields unhooks their handlers, so the disposed page stops
            ' receiving DB, UI and tab events.
            UI = Nothing
            DB = Nothing
            TabPageParentParent = Nothing
            Me.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' The name lets ShowWaitPanel and HideWaitPanel find the panel with General.GetControlByName,
    ''' and Fill docking makes it cover the whole page.
    ''' </summary>
    Private Sub AddWaitPanel()
        Dim conWaitPanel1 As New conWaitPanel
        conWaitPanel1.Name = "WaitPanel"
        With conWaitPanel1
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(conWaitPanel1)
    End Sub

    Private Sub ShowWaitPanel()
        Dim conWaitPanel1 As conWaitPanel = Nothing
        conWaitPanel1 = General.GetControlByName(Me, "WaitPanel")
        conWaitPanel1.BringToFront()
    End Sub

    Private Sub HideWaitPanel()
        Dim conWaitPanel1 As conWaitPanel = Nothing
        conWaitPanel1 = General.GetControlByName(Me, "WaitPanel")
        conWaitPanel1.Hide()
        ' The split container stays hidden from construction until both result sets have arrived.
        Me.splitWebStatsLocations.Visible = True
    End Sub

#Region "Locations"

    Private Sub GetLocations()

        Dim TempSearchObject As New SearchClass
        ' A single new work UID tags this request; if none is returned, nothing is sent.
        TempSearchObject.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If IsNothing(TempSearchObject.WorkUID) = False Then

            ' Custom search 
            TempSearchObject.CustomSearch = "WebStats"

            ' Set function required
            Dim TempCustomParameters As New List(Of String)
            TempCustomParameters.Add("Get Locations")

            ' Set search criteria
            Dim TempCustomSearchCriteria As New List(Of String)
            TempCustomSearchCriteria.Add(CurrentYear)
            TempCustomSearchCriteria.Add(CurrentMonth)

            ' The year and month list is encoded on its own and becomes the second parameter, and
            ' the whole parameter list is then encoded again.
            TempCustomParameters.Add(General.EncodeMessage(TempCustomSearchCriteria))
            TempSearchObject.CustomSearchParameter = General.EncodeMessage(TempCustomParameters)

            ' Results come back later through GotGetLocationsDelegate, which receives a collection
            ' whose "Data" entry holds the serialized rows.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearchObject, Me, ObjDelegate_GotGetLocationsDelegate)

        End If

    End Sub

    ''' <summary>
    ''' The handler takes Object while the delegate declares Collection, and VB's relaxed delegate
    ''' conversion lets the two bind.
    ''' </summary>
    Public Delegate Sub Delegate_GotGetLocationsDelegate(ByRef TempData As Collection)
    Private Sub GotGetLocationsDelegate(ByRef TempData As Object)

        ' Unserialize results
        Dim TempDBCollectionList As List(Of Collection) = General.DeSerialize(TempData("Data"), True)

        ' Update totals
        lTotalItemsFound.Text = TempDBCollectionList.Count

        ' Fill the grid
        gridResults.Visible = False
        ' Lets queued UI messages run while the grid is hidden, before the fill starts.
        System.Windows.Forms.Application.DoEvents()
        gridResults.FillGrid(TempDBCollectionList, "", True)
        gridResults.Visible = True

        WaitPanelCount -= 1
        If WaitPanelCount = 0 Then HideWaitPanel()

    End Sub

#End Region

#Region "Countries"

    Private Sub GetCountries()

        Dim TempSearchObject As New SearchClass
        TempSearchObject.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If IsNothing(TempSearchObject.WorkUID) = False Then

            ' Custom search 
            TempSearchObject.CustomSearch = "WebStats"

            ' Set function required
            Dim TempCustomParameters As New List(Of String)
            ' Same request shape as GetLocations; only this function name and the callback differ.
            TempCustomParameters.Add("Get Locations Countries")

            ' Set search criteria
            Dim TempCustomSearchCriteria As New List(Of String)
            TempCustomSearchCriteria.Add(CurrentYear)
            TempCustomSearchCriteria.Add(CurrentMonth)

            TempCustomParameters.Add(General.EncodeMessage(TempCustomSearchCriteria))
            TempSearchObject.CustomSearchParameter = General.EncodeMessage(TempCustomParameters)

            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearchObject, Me, ObjDelegate_GotGetCountriesDelegate)

        End If

    End Sub

    Public Delegate Sub Delegate_GotGetCountriesDelegate(ByRef TempData As Collection)
    Private Sub GotGetCountriesDelegate(ByRef TempData As Object)

        ' Unserialize results
        Dim TempDBCollectionList As List(Of Collection) = General.DeSerialize(TempData("Data"), True)

        ' Update totals
        lTotalCountries.Text = TempDBCollectionList.Count

        ' Fill the grid
        gridCountries.Visible = False
        System.Windows.Forms.Application.DoEvents()
        gridCountries.FillGrid(TempDBCollectionList, "", True)
        gridCountries.Visible = True

        WaitPanelCount -= 1
        If WaitPanelCount = 0 Then HideWaitPanel()

    End Sub

#End Region

    ''' <summary>
    ''' The parent tab page's Tag is the value that Close later compares against the tag of each
    ''' removed tab.
    ''' </summary>
    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempDate As String = "")
        ' This call is required by the designer.
        InitializeComponent()

        splitWebStatsLocations.Visible = False

        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent
        CurrentDate = TempDate

    End Sub

    ''' <summary>
    ''' Initialise starts the searches when the control loads rather than when it is constructed.
    ''' </summary>
    Private Sub tabPageProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialise()
    End Sub
End Class
