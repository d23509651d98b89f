' Shows the most viewed products for one year and month in a grid. On first load it covers itself
' with a wait panel and sends a "WebStats" custom search through the DB layer. A callback delegate
' fills the grid from the result and hides the panel. Grid buttons open a product or drop a row.
' When the parent tab control removes this page's tab, the page unhooks its handlers and disposes
' itself. CurrentYear and CurrentMonth must be set before Load, because the search reads them
' once.
Imports System.Management
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Public Class tabPageWebStatsTopProducts
    ''' <summary>
    ''' Guard that lets Initialise do its work only once, even if Load fires again.
    ''' </summary>
    Dim Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Dim TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Dim CurrentDate As String
    ''' <summary>
    ''' Read only when the search is built; an empty default is passed on unchanged.
    ''' </summary>
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""

    Public Sub Initialise()

        If Initialised = False Then
            Initialised = True

            ' The panel is added and brought to the front before the search starts, so it covers
            ' the grid until the callback hides it.
            AddWaitPanel()
            ShowWaitPanel()

            GetMostViewedProducts()

        End If

    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab

        ' RemovedTab fires for every tab the parent control closes, so only the tab whose tag
        ' equals this page's own tab's tag cleans up here.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then 'This tabpage is getting removed

            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            General.SaveControlSplitPositions(Me)

            ' Setting the WithEvents fields to Nothing detaches their event handlers before the
            ' control is disposed.
            DB = Nothing
            UI = Nothing
            TabPageParentParent = Nothing

            Me.Dispose()

        End If

    End Sub


    Private Sub AddWaitPanel()

        Dim ObjConWaitPanel As New conWaitPanel
        With ObjConWaitPanel
            ' ShowWaitPanel and HideWaitPanel find the panel by this name, so the strings must
            ' match.
            .Name = "WaitPanel"
            .Dock = DockStyle.Fill
            Me.Controls.Add(ObjConWaitPanel)
        End With
    End Sub

    Private Sub ShowWaitPanel()

        Dim ObjWaitPanel As conWaitPanel = Nothing
        ObjWaitPanel = General.GetControlByName(Me, "WaitPanel")
        ObjWaitPanel.BringToFront()

    End Sub

    Private Sub HideWaitPanel()

        Dim ObjWaitPanel As conWaitPanel = Nothing
        ObjWaitPanel = General.GetControlByName(Me, "WaitPanel")
        ObjWaitPanel.Hide()

    End Sub


    Private Sub GetMostViewedProducts()

        Dim Search As New DBClasses.SearchClass
        ' If no work UID comes back, no search is sent and the wait panel stays visible.
        Search.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        Search.PropertiesToGet.Add("WorkUID")
        Search.PropertiesToGet.Add("Name")
        Search.PropertiesToGet.Add("ID")
        Search.PropertiesToGet.Add("Price.Price")

        If IsNothing(Search.WorkUID) = False Then
            Search.CustomSearch = "WebStats"

            Dim ListOfItems As New List(Of String)
            ListOfItems.Add("Get Most Viewed Products")
            Dim DatesList As New List(Of String)
            DatesList.Add(CurrentYear)
            DatesList.Add(CurrentMonth)
            ' The year and month list is encoded into a single string and becomes the second item
            ' of the outer list; the first item is the command name.
            ListOfItems.Add(General.EncodeMessage(DatesList))

            Search.CustomSearchParameter = General.EncodeMessage(ListOfItems)

            Prg.DB.Search(Prg.DB.Business.WorkUID, "", Search, Me, ObjDelegate_GotGetMostViewedProductsDelegate)
        End If

    End Sub

    Private Sub GotGetMostViewedProductsDelegate(ByRef TempData As Object)
        ' TempData("Data") holds a serialized list in which each Collection becomes one grid row.
        Dim Message As List(Of Collection) = CType(General.DeSerialize(TempData("Data"), True), List(Of Collection))

        lTotalItemsFound.Text = Message.Count

        ' The grid is hidden while FillGrid runs, and pending messages are processed first.
        gridResults.Visible = False
        Application.DoEvents()
        gridResults.FillGrid(Message, "", True)
        gridResults.Visible = True

        HideWaitPanel()

    End Sub

    Delegate Sub Delegate_GotGetMostViewedProductsDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' Kept in a field so every search passes the same delegate instance.
    ''' </summary>
    Dim ObjDelegate_GotGetMostViewedProductsDelegate As New Delegate_GotGetMostViewedProductsDelegate(AddressOf GotGetMostViewedProductsDelegate)


    ''' <summary>
    ''' Without TempTabPageParent, Close never finds a matching tag, so the page does not dispose
    ''' itself.
    ''' </summary>
    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempDate As String = "")

        'This call is required by the Windows Form Designer.
        InitializeComponent()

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
                ' This removes only the grid row, not the underlying data.
                gridResults.Rows.Remove(gridResults.CurrentRow)
        End Select

    End Sub

End Class
