' Hosts the management screen: a flow menu of management sections is built once, docked to fill
' the control and added to it. Initialise must run before ShowStore or ShowSalesRep, because both
' call into the menu, which stays Nothing until Initialise creates it.
Imports CalleRex.ModGeneral

Public Class conManagement
    ''' <summary>
    ''' Guard flag that makes a second call to Initialise return at once, so the menu and its
    ''' buttons are built only once.
    ''' </summary>
    Private Initialised As Boolean = False
    Dim UI As UIClass = Prg.UI
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    ''' <summary>
    ''' Typed as Object, so the Images lookups by key below are resolved late, at run time.
    ''' </summary>
    Private MyPicturesHolderBig As Object = fHolder.ilButtonPictures50
    Private MyPicturesHolderMini As Object = fHolder.ilButtonPictures25

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Public Sub Initialise()
        If Initialised Then Exit Sub
        Initialised = True

        MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Management, UI.ManagementMenuButtonsStyle)
        MyFlowMenu.Name = "FlowManagement"

        MyFlowMenu.FlowNoteSection = "Management"
        MyFlowMenu.Initialise()
        MyFlowMenu.flowNotes.Visible = True

        With MyFlowMenu
            ' The first argument is the key that SelectButton uses, as "Infos" and "Stores" show
            ' below; each button gets its own new section control plus a big and a mini image
            ' looked up by name.
            .AddButton("Infos", "General Infos", New conManagementGeneralInfos, MyPicturesHolderBig.Images("Info"), MyPicturesHolderMini.Images("Info"))
            .AddButton("Stores", "Stores", New conManagementStores, MyPicturesHolderBig.Images("Store"), MyPicturesHolderMini.Images("Store"))
            .AddButton("SalesReps", "Sales Reps.", New conManagementSalesReps, MyPicturesHolderBig.Images("Sales Rep"), MyPicturesHolderMini.Images("Sales Rep"))
            .AddButton("Reports", "Reports", New conManagementReports, MyPicturesHolderBig.Images("Report"), MyPicturesHolderMini.Images("Report"))
            .AddButton("WebSite", "Web Site", New conManagementWebSite, MyPicturesHolderBig.Images("Web Site"), MyPicturesHolderMini.Images("Web Site"))
            .AddButton("Shipping", "Shipping", New conManagementShipping, MyPicturesHolderBig.Images("Ship"), MyPicturesHolderMini.Images("Ship"))
            .AddButton("Taxes", "Taxes", New conManagementTaxes, MyPicturesHolderBig.Images("Taxes"), MyPicturesHolderMini.Images("Taxes"))
            .AddButton("Properties", "Properties", New conManagementProperties, MyPicturesHolderBig.Images("Properties"), MyPicturesHolderMini.Images("Properties"))
            .AddButton("Coupons", "Coupons", New conManagementCoupons, MyPicturesHolderBig.Images("Coupons"), MyPicturesHolderMini.Images("Coupons"))
        End With
        MyFlowMenu.Dock = DockStyle.Fill
        MyFlowMenu.SelectButton("Infos")
        Dim Added As Boolean = False
        ' If Controls.Add throws, pending window messages are processed with DoEvents and the add
        ' is tried again, repeating until it succeeds.
        While Not Added
            Try
                Controls.Add(MyFlowMenu)
                Added = True
            Catch ex As Exception
                Application.DoEvents()
            End Try
        End While
    End Sub
    ''' <summary>
    ''' Switches the menu to the button keyed "Stores".
    ''' </summary>
    Public Sub ShowStore(ByRef TempData As Object)
        MyFlowMenu.SelectButton("Stores")
    End Sub
    Public Sub ShowSalesRep(ByRef TempData As Object)
        MyFlowMenu.SelectButton("SalesReps")
    End Sub

    Private Sub conManagement_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs when the control loads.
        Prg.SetCulture()
    End Sub
End Class
