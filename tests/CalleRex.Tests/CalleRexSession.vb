Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading
Imports CalleRex
Imports DBClasses
Imports Xunit

' The one CalleRex of the test run, started as the README does (mono CalleRex.exe Pos1,pos1) in
' this test process: its own entry point (the VB application framework, fMain, fMain_Load,
' Prg.Initialise) on an STA thread of its own with a message loop, its data folder from its
' registry under a HOME of its own, its settings from POS Data.txt. It connects as Pos1 through
' the VelsaTor and RenleTra that SessionFixture starts; the sales rep logs in (first with a wrong
' password, as people do) and the flow menu is built from the database's Business.
' CalleRex's globals (ModGeneral.Prg) are one per AppDomain and it logs in once, so all CalleRex
' network tests share this session: their collection runs alone, after the other tests, one test
' after another. Leave CalleRex as you found it (sections, open screens), so that no test depends
' on the order. A MsgBox left open blocks CalleRex's UI thread, and the paths that end the program
' (End: DB disconnected, request timed out, a second [DBReady]) end the test run.
'
'   <Collection(CalleRexSession.Name)>
'   Public Class PeopleTests
'       Private ReadOnly Session As CalleRexSession
'       Public Sub New(ByVal TempSession As CalleRexSession)
'           Session = TempSession
'
' Members:
'   Prg                   CalleRex's globals (ModGeneral.Prg, also reachable as Prg with Imports
'                         CalleRex): Prg.DB (GetObjectGlobal, Business...), Prg.Communications,
'                         Prg.Client, Prg.UI, Prg.CurrentSalesRep, Prg.CurrentStore.
'   Main                  fMain, the main form (Prg.UI.MainForm).
'   FlowMenu              the main flow menu; FlowMenu("People") is the section of a button (POS,
'                         Invoices, People, Products, Purchases, Suppliers, Manage, Basket).
'   Invoke(Sub() ...)     runs on CalleRex's UI thread; Invoke(Function() ...) returns its value.
'                         Controls are touched there only. Fails after 60 s (a modal left open).
'                         A click that opens a MsgBox or a modal form waits for it: start it with
'                         Session.Main.BeginInvoke(New Action(Sub() ...)), then answer it.
'   WaitUntil(Function() ..., "what"[, seconds])
'                         polls the condition on the test thread every 50 ms; fails after 60 s.
'   AnswerMessageBox("Yes"[, seconds])
'                         waits for a MsgBox (on any thread), presses its button ("OK", "Yes",
'                         "No", "Cancel"...) as a user does and returns its text.
'   OpenDatabase()        RenleTra's database file opened again as RenleTra opens it (in an
'                         AppDomain of its own): the Business (a copy) as RenleTra has saved it.
'   Servers               SessionFixture: Port, Folder (VelsaTor in server/, RenleTra in db/,
'                         CalleRex in pos/). Don't use its StopDatabase here: CalleRex then asks
'                         "Connection to database has been lost... restart?"; No ends the test run
'                         (End), Yes can't restart in a test host and leaves Prg.ProgramEnded set.
'   DataPath              CalleRex's data folder (POS Data.txt, Temp\).
'   PosName, PosPassword  the VelsaTor user CalleRex connects as (Pos1 / pos1; Pos2 / pos2 is used
'                         once before, to wait for RenleTra).
'   SalesRepInitials, SalesRepPassword
'                         the sales rep that the database holds (Ann / secret, Ann Roy, from
'                         DatabaseHost.InitialiseDatabase's wizard data); WrongPassword is the one
'                         typed first.
'   LoginSteps            what CalleRex showed during the sales-rep login, in order: "Login" (the
'                         conDBLogin prompt), the refusal's MsgBox text, "Login", then the
'                         fWelcomeSalesRep text.
Public Class CalleRexSession
    Implements IDisposable

    Public Const Name As String = "CalleRex session"
    Public Const PosName As String = "Pos1"
    Public Const PosPassword As String = "pos1"
    Public Const SalesRepInitials As String = "Ann"
    Public Const SalesRepPassword As String = "secret"
    Public Const WrongPassword As String = "wrong"

    Public ReadOnly Servers As SessionFixture
    Public ReadOnly DataPath As String
    Public ReadOnly LoginSteps As New List(Of String)
    Public ReadOnly Main As fMain

    Private ReadOnly ProgramThread As Thread
    Private ProgramError As Exception
    Private ReadOnly HostArguments As String() = Environment.GetCommandLineArgs()
    Private ReadOnly HostRegistry As String
    Private ReadOnly RegistryMoved As Boolean

    Public ReadOnly Property Prg As ProgramClass
        Get
            Return ModGeneral.Prg
        End Get
    End Property

    Public ReadOnly Property FlowMenu As conFlowMenu
        Get
            Return Invoke(Function() Main.panelMain.Controls.OfType(Of conFlowMenu).FirstOrDefault())
        End Get
    End Property

    ''' <summary>
    ''' Mono reads the command line (Command(), Application.ExecutablePath and so CalleRex's
    ''' Resources folder) from the process's arguments: this sets them, through the runtime's own
    ''' embedding call, to those of "mono CalleRex.exe Pos1,pos1" for the session.
    ''' </summary>
    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Public Sub New()
        Servers = New SessionFixture
        Try
            Dim TempHome As String = Servers.Folder & "pos/"
            Dim TempExeFolder As String = DatabaseHost.ExeFolder()
            DataPath = TempHome & "data/"
            Directory.CreateDirectory(DataPath)
            ' The settings as the template gives them, VelsaTor's port as fConfigure would set it.
            File.WriteAllText(DataPath & "POS Data.txt", File.ReadAllText(TempExeFolder & "Resources/POS Data.txt").Replace(vbLf & "5001" & vbLf, vbLf & Servers.Port & vbLf))
            ' Mono reads HOME once, when the process starts: setting it now doesn't move the
            ' registry, so its user store is pointed at this HOME's.
            SessionFixture.SetDataPath(TempHome, "callerex", DataPath)
            HostRegistry = SetUserStore(TempHome & ".mono/registry")
            RegistryMoved = True
            WaitForDatabase()

            mono_runtime_set_main_args(2, {TempExeFolder & "CalleRex.exe", PosName & "," & PosPassword})
            ProgramThread = New Thread(Sub()
                                           Try
                                               GetType(fMain).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {PosName & "," & PosPassword}})
                                           Catch ex As Exception
                                               ProgramError = ex
                                           End Try
                                       End Sub) With {.IsBackground = True}
            ProgramThread.SetApartmentState(ApartmentState.STA)
            ProgramThread.Start()
            WaitUntil(Function() Prg.UI.MainForm IsNot Nothing AndAlso Prg.UI.MainForm.IsHandleCreated, "fMain")
            Main = Prg.UI.MainForm
            LogIn()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Points Mono's registry (Microsoft.Win32.KeyHandler) at another user store; returns the one before.
    ''' </summary>
    Private Shared Function SetUserStore(ByVal TempStore As String) As String
        Dim TempType As Type = GetType(Microsoft.Win32.Registry).Assembly.GetType("Microsoft.Win32.KeyHandler")
        Dim TempField As FieldInfo = TempType.GetField("user_store", BindingFlags.Static Or BindingFlags.NonPublic)
        Dim TempBefore As String = TempField.GetValue(Nothing)
        TempField.SetValue(Nothing, TempStore)
        For Each TempCache As String In {"key_to_handler", "dir_to_handler"}
            Dim TempTable As Hashtable = TempType.GetField(TempCache, BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
            SyncLock TempTable
                TempTable.Clear()
            End SyncLock
        Next
        Return TempBefore
    End Function

    ''' <summary>
    ''' RenleTra answers a point of sale once it has opened its database and logged in to VelsaTor:
    ''' Pos2 asks for the database connection until it is asked for a sales rep's password.
    ''' </summary>
    Private Sub WaitForDatabase()
        Dim TempGeneral As New ClientServerGeneralClass
        Dim TempProbe As New ClientClass With {.PortNo = Servers.Port}
        Dim TempMessages As New BlockingCollection(Of String)
        Dim TempHandler As ClientClass.GotMessageEventHandler = Sub(TempList)
                                                                    If TempList(0) = "[Connected]" Then
                                                                        TempProbe.RandomKey = TempGeneral.Decrypt("pos2", TempList(1))
                                                                        TempProbe.LoggedIn = True
                                                                    End If
                                                                    TempMessages.Add(TempList(0))
                                                                End Sub
        AddHandler ClientClass.GotMessage, TempHandler
        Try
            Dim TempReason As String = ""
            Assert.True(TempProbe.Connect("Pos2", TempGeneral.Encrypt("pos2", "pos2"), TempReason), TempReason)
            Dim TempMessage As String = ""
            Dim TempLimit As Date = Now.AddSeconds(60)
            Do Until TempMessage = "[SetUID]" OrElse Now > TempLimit
                TempMessages.TryTake(TempMessage, 500)
            Loop
            Dim TempAsked As Boolean = False
            Do Until TempAsked OrElse Now > TempLimit
                TempProbe.SendMessage("[RequestDBConnection]")
                Dim TempWait As Date = Now.AddSeconds(3)
                Do Until TempAsked OrElse Now > TempWait
                    TempAsked = TempMessages.TryTake(TempMessage, 500) AndAlso TempMessage = "[RequestSalesRepPassword]"
                Loop
            Loop
            Assert.True(TempAsked, "RenleTra doesn't answer")
        Finally
            TempProbe.Disconnect()
            RemoveHandler ClientClass.GotMessage, TempHandler
        End Try
    End Sub

    ''' <summary>
    ''' The sales rep answers conDBLogin as a user does: a wrong password, Yes to try again, the
    ''' right one; then the welcome closes by itself and the Business builds the flow menu.
    ''' </summary>
    Private Sub LogIn()
        For Each TempPassword As String In {WrongPassword, SalesRepPassword}
            Dim TempLogin As conDBLogin = Nothing
            WaitUntil(Function()
                          TempLogin = Invoke(Function() Main.Controls.OfType(Of conDBLogin).FirstOrDefault(Function(c) c.Visible))
                          Return TempLogin IsNot Nothing
                      End Function, "the sales-rep login")
            LoginSteps.Add("Login")
            Invoke(Sub()
                       TempLogin.tName.Text = SalesRepInitials
                       TempLogin.tPassword.Text = TempPassword
                       TempLogin.bOK.PerformClick()
                   End Sub)
            If TempPassword = WrongPassword Then LoginSteps.Add(AnswerMessageBox("Yes"))
        Next
        Dim TempWelcome As String = Nothing
        WaitUntil(Function()
                      TempWelcome = Invoke(Function() OpenForms().OfType(Of fWelcomeSalesRep).Select(Function(f) f.lWelcome.Text).FirstOrDefault())
                      Return TempWelcome IsNot Nothing
                  End Function, "the sales rep's welcome")
        LoginSteps.Add(TempWelcome)
        WaitUntil(Function() Invoke(Function() FlowMenu IsNot Nothing AndAlso Not Main.panelWait.Visible), "the flow menu")
    End Sub

    Private Shared Function OpenForms() As List(Of Form)
        Try
            Return Application.OpenForms.Cast(Of Form).ToList()
        Catch ex As InvalidOperationException
            Return New List(Of Form)
        End Try
    End Function

    ''' <summary>
    ''' A form's title; a message box's text.
    ''' </summary>
    Private Shared Function FormText(ByVal TempForm As Form) As String
        If TempForm.GetType.Name <> "MessageBoxForm" Then Return TempForm.Text
        Return TempForm.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(TempForm)
    End Function

    Public Sub Invoke(ByVal TempAction As Action)
        Invoke(Of Boolean)(Function()
                               TempAction()
                               Return True
                           End Function)
    End Sub

    Public Function Invoke(Of T)(ByVal TempFunction As Func(Of T)) As T
        If Main.InvokeRequired = False Then Return TempFunction()
        Dim TempResult As IAsyncResult = Main.BeginInvoke(TempFunction)
        If Not TempResult.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then
            Assert.True(False, "CalleRex's UI thread is busy (a modal left open?): " & String.Join(", ", OpenForms().Select(AddressOf FormText)))
        End If
        Return Main.EndInvoke(TempResult)
    End Function

    Public Sub WaitUntil(ByVal TempCondition As Func(Of Boolean), ByVal TempWhat As String, Optional ByVal TempSeconds As Integer = 60)
        Dim TempLimit As Date = Now.AddSeconds(TempSeconds)
        Do Until TempCondition()
            If ProgramError IsNot Nothing Then Throw New Exception("CalleRex ended", ProgramError)
            Assert.True(Now < TempLimit, "Waited " & TempSeconds & " s for " & TempWhat)
            Thread.Sleep(50)
        Loop
    End Sub

    Public Function AnswerMessageBox(ByVal TempButton As String, Optional ByVal TempSeconds As Integer = 60) As String
        Dim TempBox As Form = Nothing
        WaitUntil(Function()
                      TempBox = OpenForms().LastOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible)
                      Return TempBox IsNot Nothing
                  End Function, "a message box", TempSeconds)
        Dim TempText As String = FormText(TempBox)
        TempBox.Invoke(New Action(Sub() TempBox.Controls.OfType(Of Button).First(Function(b) b.Text = TempButton).PerformClick()))
        WaitUntil(Function() Not OpenForms().Contains(TempBox), "the message box to close")
        Return TempText
    End Function

    Public Function OpenDatabase() As BusinessClass
        Return DatabaseHost.Create().LoadBusiness(Servers.Folder & "db/data/")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Main IsNot Nothing AndAlso ProgramError Is Nothing Then
                Main.BeginInvoke(New Action(AddressOf Main.Close))
                ProgramThread.Join(30000)
            End If
        Finally
            mono_runtime_set_main_args(HostArguments.Length, HostArguments)
            If RegistryMoved Then SetUserStore(HostRegistry)
            Servers.Dispose()
        End Try
    End Sub
End Class

<CollectionDefinition(CalleRexSession.Name, DisableParallelization:=True)>
Public Class CalleRexSessionCollection
    Implements ICollectionFixture(Of CalleRexSession)
End Class
