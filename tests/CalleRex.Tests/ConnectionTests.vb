Imports CalleRex
Imports Xunit

''' <summary>
''' CalleRex connects through VelsaTor, the sales rep logs in, and the flow menu is built from
''' the Business that RenleTra sends once the database is ready.
''' </summary>
<Collection(CalleRexSession.Name)>
Public Class ConnectionTests

    Private ReadOnly Session As CalleRexSession

    Public Sub New(ByVal TempSession As CalleRexSession)
        Session = TempSession
    End Sub

    <Fact>
    Public Sub Connect_LogsInToVelsaTor()
        Assert.True(Session.Prg.Client.LoggedIn)
        Assert.Equal(CalleRexSession.PosName, Session.Prg.Client.ConnectionName)
        Assert.NotEqual("", Session.Prg.Client.UID)
        Assert.Equal(Session.Prg.Language.Translate("Connected"), Session.Invoke(Function() Session.Main.lStatus.Text))
    End Sub

    ''' <summary>
    ''' RenleTra refuses the wrong password, CalleRex asks to try again and shows the login once
    ''' more; the right password logs the sales rep in and the welcome shows the name.
    ''' </summary>
    <Fact>
    Public Sub SalesRepPassword_WrongIsRefusedAndAskedAgain_RightLogsIn()
        Assert.Equal({"Login", Session.Prg.Language.Translate("Incorrect username or password, try again?"), "Login", "Ann Roy"}, Session.LoginSteps)
        Assert.Equal(CalleRexSession.SalesRepInitials, Session.Prg.CurrentSalesRep.ID)
        Assert.NotNull(Session.Prg.CurrentStore)
    End Sub

    <Fact>
    Public Sub DBReady_BringsTheBusiness_AndTheFlowMenuIsBuilt()
        Assert.True(Session.Prg.Communications.ConnectionStatus = CommunicationsClass.eConnectionStatus.ConnectedToDB)
        Assert.True(Session.Prg.DB.Connected)
        Assert.Equal("Test Shop", Session.Prg.DB.Business.Name)
        Assert.Equal({"POS", "Invoices", "People", "Products", "Purchases", "Suppliers", "Manage", "Basket"},
                     Session.Invoke(Function() Session.FlowMenu.flowBig.Controls.Cast(Of Control).Select(Function(c) c.Name.Replace("Big", "")).ToArray()))
        Assert.IsType(Of conPeople)(Session.FlowMenu("People"))
    End Sub

    ''' <summary>
    ''' F8 (Services) and F9 (Schedule) name sections that this flow menu does not hold: F8 leaves
    ''' the section that F6 showed.
    ''' </summary>
    <Fact>
    Public Sub FunctionKeyF8_LeavesTheSectionShown()
        Session.Invoke(Sub()
                           For Each TempKey As Keys In {Keys.F6, Keys.F8}
                               Session.Main.PreProcessMessage(Message.Create(Session.Main.Handle, &H100, New IntPtr(TempKey), IntPtr.Zero))
                           Next
                       End Sub)
        Assert.Same(Session.FlowMenu("People"), Session.Invoke(Function() Session.FlowMenu.panelControl.Controls(0)))
        Session.Invoke(Sub() Session.FlowMenu.SelectButton("POS"))
    End Sub

End Class
