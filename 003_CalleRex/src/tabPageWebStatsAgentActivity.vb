' A tab page that, the first time it loads, covers itself with a wait panel and sends a "WebStats"
' custom search for the activity of the agent, year and month held in its public fields. The
' search result comes back through the delegate, is deserialized into entries, and is written one
' entry per line into tActivity, after which the wait panel is hidden. The page also watches the
' parent tab control and disposes itself when its own tab is removed.
Imports DBClasses

Public Class tabPageWebStatsAgentActivity

    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    Private CurrentDate As String

    ''' <summary>
    ''' CurrentYear, CurrentMonth and CurrentAgent are read by GetActivity, so they must be set
    ''' before Initialise runs, which happens at Load at the latest.
    ''' </summary>
    Public CurrentYear As String = ""
    Public CurrentMonth As String = ""
    Public CurrentAgent As String = ""

    Private CurrentAgentData As Object = Nothing

    Public Delegate Sub Delegate_GotAgentActivityDelegate(ByRef TempData As Collection)
    Private ObjDelegate_GotAgentActivityDelegate As New Delegate_GotAgentActivityDelegate(AddressOf GotAgentActivityDelegate)

    Public Sub Initialise()
        ' The flag makes Initialise run only once, even if it is called again after Load.
        If Not Initialised Then
            Initialised = True

            AddWaitPanel()

            GetActivity()
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        ' This handler sees every removed tab, so only the tab whose tag equals the tag of this
        ' page's own tab closes this page.
        If Not IsNothing(TabPageParent) AndAlso Not IsNothing(TabPageParent.Tag) AndAlso TempTabTag = TabPageParent.Tag.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)

            ' Split positions are saved before Dispose, while the child controls still exist.
            General.SaveControlSplitPositions(Me)

            Me.Dispose()
        End If
    End Sub

    Private Sub AddWaitPanel()
        Dim ObjPanel As New conWaitPanel
        ' ShowWaitPanel and HideWaitPanel find the panel by this exact name.
        ObjPanel.Name = "WaitPanel"

        With ObjPanel
            .Dock = DockStyle.Fill
        End With

        With Me
            .Controls.Add(ObjPanel)
        End With
    End Sub

    Private Sub ShowWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing

        WaitPanel = CType(General.GetControlByName(Me, "WaitPanel"), conWaitPanel)

        WaitPanel.BringToFront()
    End Sub

    Private Sub HideWaitPanel()
        Dim WaitPanel As conWaitPanel = Nothing

        WaitPanel = CType(General.GetControlByName(Me, "WaitPanel"), conWaitPanel)

        WaitPanel.Hide()
    End Sub

    Private Sub GetActivity()
        ShowWaitPanel()

        Dim Search As New SearchClass

        ' If no work ID is returned, no search is sent.
        Search.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If IsNothing(Search.WorkUID) = False Then
            'no need to discard the income search

            Search.CustomSearch = "WebStats"

            Dim Parameters As New List(Of String)

            Parameters.Add("Get Agent Activity")

            Dim Parameters2 As New List(Of String)

            Parameters2.Add(CurrentYear)
            Parameters2.Add(CurrentMonth)
            Parameters2.Add(CurrentAgent)

            ' The inner list is encoded on its own and becomes the second entry of the outer list,
            ' e.g. ["Get Agent Activity", Encode(["2023","05","A1"])], and then the whole outer
            ' list is encoded.
            Parameters.Add(General.EncodeMessage(Parameters2))

            Search.CustomSearchParameter = General.EncodeMessage(Parameters)

            Prg.DB.Search(Prg.DB.Business.WorkUID, "", Search, Me, ObjDelegate_GotAgentActivityDelegate)
        End If
    End Sub

    Private Sub GotAgentActivityDelegate(ByRef TempData As Object)
        CurrentAgentData = General.DeSerialize(TempData("Data"), True)

        Dim Tot As String = ""
        Dim Data As String
        Dim Counter As Integer = 0

        ' Counter resets once it reaches 11, so DoEvents runs after every 11th entry to keep the
        ' UI responsive while a long text is built.
        For Each Data In CurrentAgentData
            Counter += 1

            ' Each entry gets its own newline, so the text ends with a trailing newline.
            Tot &= Data & vbNewLine

            If Counter > 10 Then
                Counter = 0
                Windows.Forms.Application.DoEvents()
            End If
        Next

        tActivity.Text = Tot

        HideWaitPanel()
    End Sub

    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempDate As String = "")
        ' This call is required by the designer.
        InitializeComponent()

        TabPageParent = TempTabPageParent
        TabPageParentParent = TempTabPageParentParent

        CurrentDate = TempDate
    End Sub

    Private Sub tabPageWebStatsAgentActivity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Initialise()
    End Sub

End Class
