''' <summary>
''' Builds the web site management area as a flow menu of four sub-controls: general infos, updater,
''' statistics and templates. Each gets a large and a small icon from the holder form's image lists.
''' Initialise creates and configures the menu only once, selects the info page and docks it into
''' panelControls. Load sets the program culture.
''' </summary>
Public Class conManagementWebSite

    '=========================================================================
    '   Class :    conManagementWebSite
    '=========================================================================

#Region "General"
    Private Initialized As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    ''' <summary>
    ''' Declared without a type, so these fields are Object and the Images lookups below are
    ''' resolved at run time. Every icon key used must exist in both lists.
    ''' </summary>
    Private MyPicturesHolderBig = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini = fHolder.ilButtonPictures25
#End Region

#Region "Public"
    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True

            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Main, UIClass.eMenuButtonsStyles.SmallIcon)
            MyFlowMenu.Name = "FlowManagement"
            MyFlowMenu.FlowNoteSection = "Management"
            MyFlowMenu.Initialise()

            MyFlowMenu.AddButton("Infos", "General Infos", New ConManagementWebSiteGeneralInfos, MyPicturesHolderBig.Images("Info"), MyPicturesHolderMini.Images("Info"))
            MyFlowMenu.AddButton("Updater", "Web Site Updater", New conManagementWebSiteUpdater, MyPicturesHolderBig.Images("Web Sync"), MyPicturesHolderMini.Images("Web Sync"))
            MyFlowMenu.AddButton("WebStats", "Web Statistics", New conManagementWebSiteStats, MyPicturesHolderBig.Images("Chart"), MyPicturesHolderMini.Images("Chart"))
            MyFlowMenu.AddButton("Templates", "Templates", New conManagementWebSiteTemplates, MyPicturesHolderBig.Images("Template"), MyPicturesHolderMini.Images("Template"))
            MyFlowMenu.Dock = DockStyle.Fill
            ' The key must match the first argument of one of the AddButton calls above, here
            ' "Infos".
            MyFlowMenu.SelectButton("Infos")

            ' Added to the panel last, after docking and selection, so the menu appears filled and
            ' already on its info page.
            panelControls.Controls.Add(MyFlowMenu)
        End If
    End Sub
#End Region

#Region "Private"
#End Region

#Region "Events"
    Private Sub conManagementWebSite_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Prg.SetCulture()
    End Sub
#End Region

End Class
