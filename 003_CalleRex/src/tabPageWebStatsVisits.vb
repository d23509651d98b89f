' Shows web visit statistics as two charts, one with a point per day and one with a point per
' month. Initialise is started from Load and guarded by a flag. It covers the page with a wait
' panel and sends an asynchronous WebStats custom search for CurrentYear and CurrentMonth. The
' result arrives in GotGetVisitsDelegate, which fills both charts and then hides the wait panel.
' Close disposes the page when the tab control removes the tab carrying this page's tag.
Imports DBClasses

Public Class tabPageWebStatsVisits
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI                                                       '3. Declare WithEvents
    Private WithEvents DB As DBClass = Prg.DB
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private CurrentDate As String
    ''' <summary>
    ''' CurrentYear and CurrentMonth are read only when GetVisits builds the search, so they must be
    ''' set before Load runs.
    ''' </summary>
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""
    ''' <summary>
    ''' This delegate is created once and passed to DB.Search together with Me as the callback for
    ''' the search result.
    ''' </summary>
    Private ObjDelegate_GotGetVisitsDelegate As Delegate_GotGetVisitsDelegate = AddressOf GotGetVisitsDelegate


    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, _
                   Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempDate As String = "")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Prg.SetCulture()

        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent
        CurrentDate = TempDate
    End Sub

    Public Sub Initialise()                                                 '1. Initialise
        If Initialised = False Then
            Initialised = True

            AddWaitPanel()                                                  'Show Please Wait
            ShowWaitPanel()

            GetVisits()

        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess      '4. Set Access UI
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab           '7. Close
        ' RemovedTab is raised for every tab that closes. Only the tab whose tag equals the tag
        ' of this page's own tab disposes this page.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then
            ' Monitors and split-container handlers are removed and split positions saved before
            ' Dispose, while the child controls still exist.
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)

            General.SaveControlSplitPositions(Me)
            Me.Dispose()
        End If
    End Sub

    Private Sub AddWaitPanel()                                              '5. Wait Panel
        Dim Temp = New conWaitPanel
        Temp.Name = "WaitPanel"
        With Temp
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(Temp)
    End Sub
    Private Sub ShowWaitPanel()
        Dim Temp As conWaitPanel = Nothing
        ' The panel is found by the name set in AddWaitPanel, so AddWaitPanel must have run first.
        Temp = General.GetControlByName(Me, "WaitPanel")
        Temp.BringToFront()
    End Sub
    Private Sub HideWaitPanel()
        Dim Temp As conWaitPanel = Nothing
        Temp = General.GetControlByName(Me, "WaitPanel")
        Temp.Hide()
    End Sub

    Private Sub GetVisits()
        Dim ObjSearch As New SearchClass
        ObjSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(ObjSearch.WorkUID) Then
            ObjSearch.CustomSearch = "WebStats"
            ' The parameters are nested: the command name comes first, then the list of year and
            ' month is encoded into one string, and the outer list is encoded again.
            Dim TempCustomSearchParameter As New List(Of String)
            TempCustomSearchParameter.Add("Get Visits")
            Dim TempCustomSearchData As New List(Of String)
            TempCustomSearchData.Add(CurrentYear)
            TempCustomSearchData.Add(CurrentMonth)
            TempCustomSearchParameter.Add(General.EncodeMessage(TempCustomSearchData))
            ObjSearch.CustomSearchParameter = General.EncodeMessage(TempCustomSearchParameter)
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", ObjSearch, Me, ObjDelegate_GotGetVisitsDelegate)

        End If
    End Sub
    Public Delegate Sub Delegate_GotGetVisitsDelegate(ByRef TempData As Collection)
    Private Sub GotGetVisitsDelegate(ByRef TempData As Object)
        ' The Data entry deserialises to visit counts keyed by a date string.
        Dim _DicDateCount As Dictionary(Of String, Integer) = _
            General.DeSerialize(TempData("Data"), True)

        chartVisits.Series(0).LegendText = Prg.Language.Translate("Daily Visits")
        chartVisitsMonth.Series(0).LegendText = Prg.Language.Translate("Monthly Visits")

        Dim _DicMonthCount As New Dictionary(Of String, Integer)
        Dim _Date As String
        Dim Month As String
        For Each _Item As KeyValuePair(Of String, Integer) In _DicDateCount
            _Date = _Item.Key
            ' Val turns the key into a number, and the format inserts slashes after the fourth and
            ' sixth digits of an eight-digit value, giving the day label.
            _Date = Format(Val(_Date), "####/##/##")
            chartVisits.Series(0).Points.AddY(_Item.Value)
            chartVisits.Series(0).Points(chartVisits.Series(0).Points.Count - 1).AxisLabel = _Date
            ' The first seven characters hold the year and month part of the label, so all days of
            ' one month add into a single total.
            Month = _Date.Substring(0, 7)
            If _DicMonthCount.ContainsKey(Month) = False Then
                _DicMonthCount.Add(Month, 0)
            End If
            _DicMonthCount(Month) += _Item.Value
        Next

        For Each _Item As KeyValuePair(Of String, Integer) In _DicMonthCount
            Month = _Item.Key
            ' Each month total becomes one point labelled with its year and month key.
            chartVisitsMonth.Series(0).Points.AddY(_Item.Value)
            chartVisitsMonth.Series(0).Points(chartVisitsMonth.Series(0).Points.Count - 1).AxisLabel = Month
        Next

        ' The wait panel is hidden only after both charts are filled.
        HideWaitPanel()
    End Sub
    Private Sub tabPageProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Initialise()
    End Sub

    Private Sub chartVisits_MouseDown(sender As Object, e As MouseEventArgs) Handles chartVisits.MouseDown

    End Sub
End Class
