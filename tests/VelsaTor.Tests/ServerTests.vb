Imports System.IO
Imports DBClasses
Imports VelsaTor
Imports Xunit

''' <summary>
''' What the server does (logins, routing, user administration, settings and users files) through ClientClass, as RenleTra and
''' CalleRex log in. ClientClass's events are Shared: every client's messages land in one list,
''' so each test waits for messages that only the intended client can get.
''' </summary>
Public Class ServerTests
    Implements IClassFixture(Of ServerFixture), IDisposable

    ''' <summary>
    ''' The shared fixture that supplies the server's port, folder and data path; xUnit creates it
    ''' once and every test in this class uses the same instance.
    ''' </summary>
    Private ReadOnly Server As ServerFixture
    ''' <summary>
    ''' Used for the same Encrypt, Decrypt and StringToHex calls the programs make, so keys and
    ''' expected values are derived exactly as a client derives them.
    ''' </summary>
    Private ReadOnly TempGeneral As New ClientServerGeneralClass
    ''' <summary>
    ''' Every message raised by any client, in arrival order. The lock on this list also guards
    ''' Clients, because OnMessage reads both lists together.
    ''' </summary>
    Private ReadOnly Received As New List(Of List(Of String))
    ''' <summary>
    ''' The clients opened by this test, kept so that Dispose can disconnect them and OnMessage can
    ''' reach the newest one.
    ''' </summary>
    Private ReadOnly Clients As New List(Of ClientClass)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the Shared handler is attached here and
    ''' removed in Dispose. If it were left attached, later tests' messages would also land in this
    ''' instance's list.
    ''' </summary>
    Public Sub New(TempServer As ServerFixture)
        Server = TempServer
        AddHandler ClientClass.GotMessage, AddressOf OnMessage
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The handler is removed before disconnecting, so messages raised during the disconnects
        ' no longer reach this list.
        RemoveHandler ClientClass.GotMessage, AddressOf OnMessage
        For Each TempClient As ClientClass In Clients
            TempClient.Disconnect()
        Next
    End Sub

    'As the programs do: [Connected] brings the session key encrypted with the password.
    Private Sub OnMessage(TempList As List(Of String))
        SyncLock Received
            ' The key is stored on the most recently added client. That holds because each test
            ' connects one client at a time and waits for its answer before connecting the next.
            If TempList(0) = "[Connected]" Then
                ' Decrypts with the password kept on the client, which is the same password
                ' Connect sent.
                Clients(Clients.Count - 1).RandomKey = TempGeneral.Decrypt(Clients(Clients.Count - 1).ConnectionPassword, TempList(1))
                Clients(Clients.Count - 1).LoggedIn = True
            End If
            ' Every message is stored, [Connected] included, so WaitFor can match on any first
            ' element.
            Received.Add(TempList)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Polls every 50 ms for up to 10 seconds for a message whose first element is TempFirst. The
    ''' match is removed, so a second wait needs a second message. Find returns the oldest match, so
    ''' repeated waits take messages in arrival order. If nothing arrives, a TimeoutException naming
    ''' the element is thrown.
    ''' </summary>
    Private Function WaitFor(TempFirst As String) As List(Of String)
        Dim TempStopwatch As Stopwatch = Stopwatch.StartNew
        Do While TempStopwatch.ElapsedMilliseconds < 10000
            SyncLock Received
                Dim TempList As List(Of String) = Received.Find(Function(l) l(0) = TempFirst)
                If Not IsNothing(TempList) Then
                    Received.Remove(TempList)
                    Return TempList
                End If
            End SyncLock
            ' Sleeps outside the lock so that OnMessage can add messages in the meantime.
            Threading.Thread.Sleep(50)
        Loop
        Throw New TimeoutException(TempFirst)
    End Function

    Private Function Connect(TempName As String, TempPassword As String) As ClientClass
        Dim TempClient As New ClientClass With {.PortNo = Server.Port, .ConnectionPassword = TempPassword}
        SyncLock Received
            ' The client is added before Connect, so that when [Connected] arrives OnMessage finds
            ' this client in the last position.
            Clients.Add(TempClient)
        End SyncLock
        ' The password is sent encrypted with itself. Connect is asserted True even for logins the
        ' server later refuses, so refusals are checked only through messages.
        Assert.True(TempClient.Connect(TempName, TempGeneral.Encrypt(TempPassword, TempPassword), ""))
        Return TempClient
    End Function

    Private Function Login(TempName As String, TempPassword As String) As ClientClass
        Dim TempClient As ClientClass = Connect(TempName, TempPassword)
        ' [SetUID] marks a completed login. By then OnMessage should already have set LoggedIn on
        ' [Connected].
        WaitFor("[SetUID]")
        Assert.True(TempClient.LoggedIn)
        Return TempClient
    End Function

    Private Sub AssertRefused(TempMessage As String)
        ' A refusal is expected as a [User Message] with this exact text, followed by
        ' [Disconnect].
        Assert.Equal({"[User Message]", TempMessage}, WaitFor("[User Message]"))
        WaitFor("[Disconnect]")
    End Sub

    <Fact>
    Public Sub Login_AndRefusalsWithTheServersOwnMessages()
        ' The first Admin login stays open, so the second attempt under the same name is refused.
        Login("Admin", "admin")
        Connect("Admin", "admin")
        AssertRefused("Already connected.")
        ' Pos2 exists but this is not its password. Nobody does not exist, and the refusal text
        ' names it.
        Connect("Pos2", "nope")
        AssertRefused("Wrong password.")
        Connect("Nobody", "x")
        AssertRefused("User not found: Nobody")
    End Sub

    <Fact>
    Public Sub Messages_ReachTheSupportingUser_TheNamedUser_TheSubscribers_AndRequestsGetTheirReply()
        Dim TempDB As ClientClass = Login("DB", "db")
        ' DB declares that it handles [DBRequest], so requests of that kind from other clients are
        ' routed to it.
        TempDB.SendList(New List(Of String) From {"[SupportedFunctions]", "[DBRequest]"})
        ' Each round trip confirms the server has processed the previous message before the next
        ' step runs.
        TempDB.SendMessage("[GetUserCount]")
        WaitFor("[UserCount]")
        Dim TempPos As ClientClass = Login("Pos1", "pos1")
        TempPos.SendValue("[Monitor]", "[DBObjectModified]")
        TempPos.SendMessage("[GetConnectionStatus]")
        WaitFor("[ConnectionStatus]")

        ' Routed to the supporting user, with the sender's name inserted after the message type.
        TempPos.SendValue("[DBRequest]", "q1")
        Assert.Equal({"[DBRequest]", "Pos1", "q1"}, WaitFor("[DBRequest]"))
        ' Addressed to Pos1 by name; Pos1 receives it without the sender's name.
        TempDB.SendValueTo("Pos1", "[Data]", "d1")
        Assert.Equal({"[Data]", "d1"}, WaitFor("[Data]"))
        ' Reaches Pos1 because of its [Monitor] subscription. The event name becomes the first
        ' element, followed by the parameter.
        TempDB.SendValueWithParameter("[DBEvent]", "[DBObjectModified]", "42")
        Assert.Equal({"[DBObjectModified]", "42"}, WaitFor("[DBObjectModified]"))

        ' A request names its target. DB receives only the inner message, without the [Request]
        ' wrapper or the sender.
        TempPos.SendList(New List(Of String) From {"[Request]", "DB", "[DBRequest]", "r1"})
        Assert.Equal({"[DBRequest]", "r1"}, WaitFor("[DBRequest]"))
        ' The reply returns to the requester with DB's name added after [Reply].
        TempDB.SendList(New List(Of String) From {"[Reply]", "[DBRequest]", "a1"})
        Assert.Equal({"[Reply]", "DB", "[DBRequest]", "a1"}, WaitFor("[Reply]"))
        TempPos.SendList(New List(Of String) From {"[Request]", "Nobody", "[DBRequest]", "r2"})
        ' An unknown target produces a [RequestError] that names it.
        Assert.Equal({"[RequestError]", "[UserNotFound]", "Nobody"}, WaitFor("[RequestError]"))
    End Sub

    'Each chunk read is added to the client's buffer while the previous chunk's thread parses it.
    <Fact>
    Public Sub MessagesSentBackToBack_EachAnsweredOnce()
        Dim TempTill As ClientClass = Login("Till", "till")
        ' 1000 requests are sent without waiting, so several messages can arrive in a single read.
        For TempIndex As Integer = 1 To 1000
            TempTill.SendMessage("[GetUserCount]")
        Next
        For TempIndex As Integer = 1 To 1000
            WaitFor("[UserCount]")
        Next
        ' The pause lets any extra answers arrive. None may remain, so each request was answered
        ' exactly once.
        Threading.Thread.Sleep(1000)
        SyncLock Received
            Assert.Empty(Received.FindAll(Function(l) l(0) = "[UserCount]"))
        End SyncLock
    End Sub

    <Fact>
    Public Sub AdminAddsAUser_SavedInUsersFile_AndANonAdminIsDenied()
        Dim TempBoss As ClientClass = Login("Boss", "boss")
        ' Boss subscribes before adding the user, so the resulting event reaches it.
        TempBoss.SendValue("[Monitor]", "[EventUserAdded]")
        TempBoss.SendValue("[AddUser]", "Pos3")
        ' The event text ends with a colon followed by the new name in hex.
        Assert.EndsWith(":" & TempGeneral.StringToHex("Pos3"), WaitFor("[EventUserAdded]")(1))

        Dim TempProgram As New ProgramClass
        ' Reads the users file the server wrote, proving the new user was saved and not only held
        ' in memory.
        TempProgram.LoadUsers(Server.DataPath & UserClass.ClassFile)
        Assert.Equal("Password", TempProgram.FindUser("Pos3").Password)
        ' Boss is an admin in that file. Clerk is not, so its [AddUser] gets [AccessDenied] naming
        ' the command.
        Assert.True(TempProgram.FindUser("Boss").Admin)

        Login("Clerk", "clerk").SendValue("[AddUser]", "Pos4")
        Assert.Equal({"[AccessDenied]", "[AddUser]"}, WaitFor("[AccessDenied]"))
    End Sub

    <Fact>
    Public Sub SettingsFile_SavedAndLoadedAgain()
        Dim TempFolder As String = Server.Folder & "/settings/"
        Directory.CreateDirectory(TempFolder)
        Dim TempSaved As New ProgramClass
        TempSaved.Settings.DataPath = TempFolder
        TempSaved.Settings.SettingsDataFile = "IO Server Data.txt"
        TempSaved.ChatServer.PortNo = 6123
        TempSaved.ChatServer.BufferSize = 20000
        TempSaved.Server.Name = "Shop"
        TempSaved.Server.RemoteEnabled = True
        TempSaved.Server.RemoteWebAddress = "http://127.0.0.1:8080/RemoteAddress.php"
        TempSaved.Server.AdminUser.Name = "Boss"
        TempSaved.Server.RequirePasswordForConfiguration = True
        ' Every object in SettingObjects is written to the file named by DataPath and
        ' SettingsDataFile.
        TempSaved.Settings.Save(TempSaved.SettingObjects, TempSaved.EncryptionKey)

        ' A second, separate program is used, so the values can only come from the file.
        Dim TempLoaded As New ProgramClass
        TempLoaded.Language.Load(ServerFixture.ExeFolder() & "Resources/Language.txt")
        TempLoaded.Settings.DataPath = TempFolder
        TempLoaded.Settings.SettingsDataFile = "IO Server Data.txt"
        ' Load is given only the folder and file name used for saving, and must return True.
        Assert.True(TempLoaded.Settings.Load(TempLoaded.SettingObjects))
        ' IsDifferent being False means the loaded ChatServer and Server match the saved ones.
        Assert.False(TempLoaded.ChatServer.IsDifferent(TempSaved.ChatServer))
        Assert.False(TempLoaded.Server.IsDifferent(TempSaved.Server))
    End Sub
End Class
