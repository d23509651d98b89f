Imports System.Windows
Imports System.ComponentModel

''' <summary>
''' Runs the server's main window: it accepts TCP clients on a timer, logs users in, and routes each
''' message list a logged-in client sends, either by handling a bracketed command itself or by
''' forwarding the list to another connected user. Messages and disconnects arrive through the
''' ChatServerClass events and are marshalled onto the UI thread before they touch Prg.Users,
''' Prg.Requests or the gConnections grid, which all handlers share. A client must send "[login]"
''' first; messages under a client name are dropped until that login sets LoggedIn. Requests pair a
''' requester with a requestee until a "[Reply]" or the requestee's disconnect closes them, user
''' edits require the editor to hold the target's lock, and user additions, changes, connects and
''' disconnects are broadcast to clients subscribed with "[Monitor]". Two timers drive the idle
''' tracking: Timer1 refreshes the idle column each tick, and Timer2 probes idle users and refreshes
''' the published remote address.
''' </summary>
Public Class fServer
    ''' <summary>
    ''' Its GotMessage and RemovedClient events feed every client message and every closed
    ''' connection into this form; it is built with Nothing in place of a client connection.
    ''' </summary>
    Private WithEvents ServerEvent As New ChatServerClass(Nothing)
    ''' <summary>
    ''' Only its Disconnected event does anything in this form, showing a message box.
    ''' </summary>
    Private WithEvents eMailClientEvent As New GeneralClientClass
    Private eMailStep As String
    ''' <summary>
    ''' Set to GroupBox1 in fServer_Load; its Text is reached late-bound through Object and shows
    ''' the translated word for users with the user count, e.g. "Users (3)".
    ''' </summary>
    Private ClientsTotalObject As Object
    Private UpdateClientGrid As Boolean = False
    ''' <summary>
    ''' Delegate instances created once and passed to Me.Invoke so grid changes run on the form's UI
    ''' thread; when the caller is already on the UI thread, Invoke simply runs them in place.
    ''' </summary>
    Private ObjDelegate_gConnections_AddRow As New DelegateUpdate_gConnections_AddRow(AddressOf Update_gConnections_AddRow)
    Private ObjDelegate_gConnections_ModifyCell As New DelegateUpdate_gConnections_ModifyCell(AddressOf Update_gConnections_ModifyCell)
    Private ObjDelegate_gConnections_RemoveRow As New DelegateUpdate_gConnections_RemoveRow(AddressOf Update_gConnections_RemoveRow)
    Private LocalAddress As String = ""
    Private RemoteAddress As String = ""
    Private Port As String = ""
    Private MenuRequestedClose As Boolean = False
    ''' <summary>
    ''' Lets UpdateRemoteIP set a property by name on a control through Invoke.
    ''' </summary>
    Private ObjDelegate_UpdateObjectDelegate As New Delegate_UpdateObjectDelegate(AddressOf UpdateObjectDelegate)
    ''' <summary>
    ''' The message path crosses Invoke twice: ServerEventGotMessage marshals to
    ''' ServerEventGotMessageDelegate, which calls ProcessLoggedInUser or ProcessNotLoggedInUser,
    ''' and each of those invokes again; the second Invoke is already on the UI thread and runs
    ''' synchronously.
    ''' </summary>
    Private ObjDelegate_ServerEventGotMessageDelegate As New Delegate_ServerEventGotMessageDelegate(AddressOf ServerEventGotMessageDelegate)
    Private ObjDelegate_ProcessLoggedInUserDelegate As New Delegate_ProcessLoggedInUserDelegate(AddressOf ProcessLoggedInUserDelegate)
    Private ObjDelegate_ProcessNotLoggedInUserDelegate As New Delegate_ProcessNotLoggedInUserDelegate(AddressOf ProcessNotLoggedInUserDelegate)

    Public Delegate Sub Delegate_UpdateObjectDelegate(ByRef TempObject As Object, ByVal TempPropertyName As String, ByRef TempPropertyValue As Object)
    Public Delegate Sub Delegate_ServerEventGotMessageDelegate(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass)
    Public Delegate Sub Delegate_ProcessLoggedInUserDelegate(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass, ByRef TempUser As UserClass)
    Public Delegate Sub Delegate_ProcessNotLoggedInUserDelegate(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass)

    Public Delegate Sub DelegateUpdate_gConnections_AddRow(ByRef TempUser As UserClass)
    Public Delegate Sub DelegateUpdate_gConnections_ModifyCell(ByVal TempRow As Integer, ByVal TempCol As Integer, ByVal TempValue As String)
    Public Delegate Sub DelegateUpdate_gConnections_RemoveRow(ByVal TempUserID As String)

    ''' <summary>
    ''' Walks every logged-in user that has a grid row. With TempTest True, a user whose idle time
    ''' has run below zero is looked up among the open connections by nick: if present it is sent
    ''' "[Test]", and the next message that client sends resets the timer in
    ''' ProcessLoggedInUserDelegate; if absent the user is handled as disconnected. Then the Idle
    ''' cell shows the formatted time left, or the translated word "Test" once it is zero or less.
    ''' Any exception ends the pass without being reported.
    ''' </summary>
    Private Sub UpdateIdleTimes(ByVal TempTest As Boolean)
        Dim Index As Integer, i As Integer
        Dim TempUser As UserClass = Nothing
        Dim TempObjDictionary As DictionaryEntry
        Dim UserOnline As Boolean
        Dim MyTimeWorkClass As TimeWorkClass

        Try
            For Each TempUser In Prg.Users
                If TempUser.LoggedIn Then
                    ' Users with no row in gConnections are skipped entirely, including the idle
                    ' test.
                    Index = General.GridFindIndex(gConnections, TempUser.UID)

                    If Index > -1 Then
                        'Test if user is connected:
                        If TempUser.GetIdleTimeLeft < 0 And TempTest Then
                            UserOnline = False
                            ' AllClients is a shared member, so it is locked for the whole scan;
                            ' the probe send and the disconnect handling run only after the lock
                            ' is released.
                            SyncLock (ChatServerClass.AllClients)
                                For Each TempObjDictionary In ChatServerClass.AllClients
                                    ' Both sides are lowercased, so a nick that differs only in
                                    ' case still counts as online.
                                    If LCase(CType(TempObjDictionary.Value, ChatServerClass)._clientNick) = LCase(TempUser.Name) Then
                                        UserOnline = True
                                    End If
                                Next
                            End SyncLock

                            If UserOnline Then
                                Prg.ChatServer.SendMessage(TempUser.Name, "[Test]", False, True)
                            Else
                                ' ProcessDisconnectedUser clears LoggedIn, so this user is skipped
                                ' on later passes until it logs in again.
                                ProcessDisconnectedUser(TempUser)
                            End If
                        End If

                        'Update idle time:
                        i = Index
                        ' A value of exactly zero takes the Else branch and shows "Test", even on
                        ' the non-testing pass from Timer1, but it is probed only once it drops
                        ' below zero.
                        If TempUser.GetIdleTimeLeft > 0 Then
                            'Update idle time:
                            MyTimeWorkClass = New TimeWorkClass
                            Me.Invoke(ObjDelegate_gConnections_ModifyCell, i, General.GridFindHeaderCol(gConnections, Prg.Language.Translate("Idle")), MyTimeWorkClass.GetFormattedTimeFromSeconds(TempUser.GetIdleTimeLeft, True))
                        Else
                            Me.Invoke(ObjDelegate_gConnections_ModifyCell, i, General.GridFindHeaderCol(gConnections, Prg.Language.Translate("Idle")), Prg.Language.Translate("Test"))
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the Name, Status and IP cells of the user's row, finding the row by UID and each
    ''' column by its translated header text, so it only works once fServer_Load has given the
    ''' headers those same translations. The Idle cell is refreshed only while the user is logged
    ''' in; a user without a row is left alone.
    ''' </summary>
    Private Sub UpdateUserInfo(ByRef TempUser As UserClass, Optional ByVal TempNewName As String = "")
        Dim Index As Integer
        Dim TempIndex As Integer

        Index = General.GridFindIndex(gConnections, TempUser.UID)
        If Index > -1 Then
            TempIndex = Index
            Me.Invoke(ObjDelegate_gConnections_ModifyCell, TempIndex, General.GridFindHeaderCol(gConnections, Prg.Language.Translate("Name")), TempUser.Name)
            Me.Invoke(ObjDelegate_gConnections_ModifyCell, TempIndex, General.GridFindHeaderCol(gConnections, Prg.Language.Translate("Status")), TempUser.GetPropertyValue("Status"))
            Me.Invoke(ObjDelegate_gConnections_ModifyCell, TempIndex, General.GridFindHeaderCol(gConnections, Prg.Language.Translate("IP")), TempUser.IP)

            'Update idle time:
            Dim MyTimeWorkClass As New TimeWorkClass
            If TempUser.LoggedIn Then
                Me.Invoke(ObjDelegate_gConnections_ModifyCell, TempIndex, General.GridFindHeaderCol(gConnections, Prg.Language.Translate("Idle")), MyTimeWorkClass.GetFormattedTimeFromSeconds(TempUser.GetIdleTimeLeft, True))
            End If
        End If
    End Sub

    ''' <summary>
    ''' TempRow comes from GridFindIndex and TempCol from GridFindHeaderCol, so both must still
    ''' match the grid's layout when this runs on the UI thread.
    ''' </summary>
    Private Sub Update_gConnections_ModifyCell(ByVal TempRow As Integer, ByVal TempCol As Integer, ByVal TempValue As String)
        gConnections.Rows(TempRow).Cells(TempCol).Value = TempValue
    End Sub

    ''' <summary>
    ''' Removes the row for the given UID and refreshes the count label from Prg.Users, so the user
    ''' has to be dropped from Prg.Users before this call, as ProcessDeleteUser does, for the count
    ''' to be right.
    ''' </summary>
    Private Sub Update_gConnections_RemoveRow(ByVal TempUserID As String)
        General.GridRemoveRowByIndex(gConnections, TempUserID)
        ClientsTotalObject.Text = Prg.Language.Translate("Users") & " (" & Format(Prg.Users.Count) & ")"
    End Sub

    ''' <summary>
    ''' Passes the property names UID, Name, Status and IP to GridAddRow with the user so it can
    ''' fill the row; the Idle cell is left for UpdateIdleTimes. fServer_Load calls this directly
    ''' for each loaded user, while ProcessAddUser reaches it through Invoke.
    ''' </summary>
    Private Sub Update_gConnections_AddRow(ByRef TempUser As UserClass)
        Dim MyList As New List(Of String)

        MyList.Add("UID")
        MyList.Add("Name")
        MyList.Add("Status")
        MyList.Add("IP")
        General.GridAddRow(gConnections, MyList, TempUser)
        ClientsTotalObject.Text = Prg.Language.Translate("Users") & " (" & Format(Prg.Users.Count) & ")"
    End Sub

    ''' <summary>
    ''' Raised when a connection closes, carrying only its IP. Off the UI thread it re-queues itself
    ''' with BeginInvoke and returns, so the body runs on the UI thread without blocking the raising
    ''' thread. The user is found by IP alone, so when several users share an address only the one
    ''' FindUser returns is marked disconnected.
    ''' </summary>
    Private Sub ServerEventRemovedClient(ByVal TempClientIP As String) Handles ServerEvent.RemovedClient
        Dim TempUser As UserClass = Nothing
        If Me.InvokeRequired Then Me.BeginInvoke(New ChatServerClass.RemovedClientEventHandler(AddressOf ServerEventRemovedClient), TempClientIP) : Return

        'Find user by IP:
        TempUser = Prg.FindUser("", TempClientIP)
        If Not IsNothing(TempUser) Then
            ProcessDisconnectedUser(TempUser)
        End If
    End Sub

    ''' <summary>
    ''' Marks the user logged out and, unless the status already records a password or remote-access
    ''' refusal, sets it OffLine, so the grid keeps showing why a refused login ended. It then frees
    ''' the user's locks and tells each connected requester waiting on this user that the requestee
    ''' is gone. CleanRequests runs only afterwards, since the reply loop needs those requests still
    ''' listed. Finally, subscribers of "[EventUserDisconnected]" are told.
    ''' </summary>
    Private Sub ProcessDisconnectedUser(ByRef TempUser As UserClass)
        Dim i As Integer
        Dim TempRequest As RequestClass
        Dim TempList As List(Of String)

        TempUser.LoggedIn = False
        NotifyIcon1.BalloonTipTitle = Prg.Language.Translate("VelsaTor")
        NotifyIcon1.BalloonTipText = Prg.Language.Translate("User disconnected:") & " " & TempUser.Name
        NotifyIcon1.ShowBalloonTip(5000)
        If Not TempUser.Status = UserClass.eStatus.PasswordError And Not TempUser.Status = UserClass.eStatus.RemoteNotAllowed Then
            TempUser.Status = UserClass.eStatus.OffLine
            UpdateUserInfo(TempUser)
        End If

        'Unlock all:
        Prg.UnlockAllFromUser(TempUser)
        General.UnlockAllFromUser(TempUser)

        'Reply to the requester:
        For Each TempRequest In Prg.Requests
            If TempRequest.Requestee Is TempUser Then
                ' Only a requester that is still connected is sent the list "[RequestError]",
                ' "[UserNotConnected]" and the requestee's name.
                If TempRequest.Requester.IsConnected Then
                    TempList = New List(Of String)
                    TempList.Add("[RequestError]")
                    TempList.Add("[UserNotConnected]")
                    TempList.Add(TempRequest.Requestee.Name)
                    Prg.ChatServer.SendList(TempRequest.Requester.Name, TempList)
                End If
            End If
        Next

        'Remove all requests containing this user:
        Prg.CleanRequests()

        'Monitor:
        MonitorUserDisconnected(TempUser)
    End Sub

    ''' <summary>
    ''' Entry point for every incoming message list; Invoke blocks the raising thread until the
    ''' message has been fully handled on the UI thread.
    ''' </summary>
    Private Sub ServerEventGotMessage(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass) Handles ServerEvent.GotMessage
        Me.Invoke(ObjDelegate_ServerEventGotMessageDelegate, TempClientName, TempClientIP, TempList, TempChatServer)
    End Sub

    ''' <summary>
    ''' A non-Nothing client name means the connection has already sent a login: its messages are
    ''' processed only when that user exists and LoggedIn is True, and are otherwise dropped without
    ''' a reply. A Nothing name sends the list to the login handler.
    ''' </summary>
    Private Sub ServerEventGotMessageDelegate(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass)
        Dim MyUser As UserClass = Nothing
        Dim UserPassword As String = ""
        Dim TempUser As UserClass = Nothing

        If Not IsNothing(TempClientName) Then
            'Is logged in:
            MyUser = Prg.FindUser(TempClientName, "")
            If Not IsNothing(MyUser) AndAlso MyUser.LoggedIn Then
                ProcessLoggedInUser(TempClientName, TempClientIP, TempList, TempChatServer, MyUser)
            End If
        Else
            ProcessNotLoggedInUser(TempClientName, TempClientIP, TempList, TempChatServer)
        End If
    End Sub

    Private Sub eMailClientEventGotMessage(ByVal TempMessage As String) Handles eMailClientEvent.GotMessage
    End Sub

    Private Sub eMailClientDisconnected() Handles eMailClientEvent.Disconnected
        MsgBox("eMail Disconnected")
    End Sub

    ''' <summary>
    ''' Invokes again; when called from ServerEventGotMessageDelegate it is already on the UI
    ''' thread, so the delegate runs in place.
    ''' </summary>
    Private Sub ProcessLoggedInUser(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass, ByRef TempUser As UserClass)
        Me.Invoke(ObjDelegate_ProcessLoggedInUserDelegate, TempClientName, TempClientIP, TempList, TempChatServer, TempUser)
    End Sub

    ''' <summary>
    ''' Dispatches on the first list entry. Every message, whatever its command, first restarts the
    ''' idle timer, and that is what answers the "[Test]" probe. Admin-only commands answer
    ''' non-admins with "[AccessDenied]" and the command name. Unknown first entries fall through
    ''' three stages: forwarding to a connected user whose supported functions include the entry,
    ''' then to a connected user with that exact name, then, for lists of two or more entries,
    ''' handling the rest as an external monitor event.
    ''' </summary>
    Private Sub ProcessLoggedInUserDelegate(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass, ByRef TempUser As UserClass)

        'Reset idle timer:
        TempUser.ResetIdleTimeLeft()

        ' An empty list is logged with the sender's name in the Else branch and otherwise ignored.
        If TempList.Count > 0 Then
            Select Case TempList(0)
                Case "[TestOK]"
                    ' The timer was already reset above; a probe answer needs nothing more.
                    TempUser.ResetIdleTimeLeft()
                    Return


                Case "[GetUser]" '"[GetUser][UserID]"
                    ' GetUser, AddUser, DeleteUser and ModifyUser share this admin test; the other
                    ' commands are open to any logged-in user.
                    If TempUser.Admin Then
                        ProcessGetUser(TempClientName, TempList)
                    Else
                        Prg.ChatServer.SendValue(TempClientName, "[AccessDenied]", TempList(0), False, True)
                    End If
                    Return

                Case "[GetUserCount]"
                    ProcessGetUserCount(TempClientName, TempList)
                    Return

                Case "[GetConnectionStatus]"
                    TempList.Remove(0)
                    ProcessGetConnectionStatus(TempClientName, TempList)
                    Return

                Case "[GetUserUIDsWithNames]"
                    ProcessGetUserUIDsWithNames(TempClientName, TempList)
                    Return

                Case "[AddUser]"
                    If TempUser.Admin Then
                        ProcessAddUser(TempClientName, TempList, TempUser)
                    Else
                        Prg.ChatServer.SendValue(TempClientName, "[AccessDenied]", TempList(0), False, True)
                    End If
                    Return

                Case "[DeleteUser]"
                    If TempUser.Admin Then
                        ProcessDeleteUser(TempClientName, TempList, TempUser)
                    Else
                        Prg.ChatServer.SendValue(TempClientName, "[AccessDenied]", TempList(0), False, True)
                    End If
                    Return

                Case "[ModifyUser]"
                    If TempUser.Admin Then
                        ProcessModifyUser(TempClientName, TempList, TempUser)
                    Else
                        Prg.ChatServer.SendValue(TempClientName, "[AccessDenied]", TempList(0), False, True)
                    End If
                    Return

                Case "[Monitor]"
                    ProcessMonitor(TempClientName, TempList, TempUser)
                    Return

                Case "[LockUserClass]"
                    ProcessLockUserClass(TempClientName, TempList, TempUser)
                    Return

                Case "[UnlockUserClass]"
                    ProcessUnlockUserClass(TempClientName, TempList, TempUser)
                    Return

                ' The remaining entries become this user's full supported-function list, replacing
                ' any earlier one.
                Case "[SupportedFunctions]"
                    TempList.RemoveAt(0)
                    ProcessAddSupportedFunctions(TempClientName, TempList, TempUser)
                    Return

                ' After the command is removed, ProcessRequest receives [requestee, function name,
                ' arguments...].
                Case "[Request]"
                    TempList.RemoveAt(0)
                    ProcessRequest(TempClientName, TempList, TempUser)
                    Return

                ' After the command is removed, ProcessReply receives [function name, reply
                ' values...].
                Case "[Reply]"
                    TempList.RemoveAt(0)
                    ProcessReply(TempClientName, TempList, TempUser)
                    Return

                ' The order matters: a first entry that is both a supported function and a user
                ' name is routed as a function call, and monitor forwarding is reached only when
                ' neither matches, with the list still unchanged.
                Case Else
                    'Supported Function:
                    If Not ProcessSupportedFunctions(TempClientName, TempList, TempUser) Then
                        'User Name:
                        If Not ProcessUserName(TempClientName, TempList, TempUser) Then
                            'Monitor external applications:
                            If TempList.Count >= 2 Then
                                'Remove the user name:
                                TempList.RemoveAt(0)

                                'Process the list:
                                ProcessExternalMonitor(TempList)
                            End If
                        End If
                    End If
            End Select
        Else
            Prg.ErrorManager.AddError("fServer->ProcessLoggedInUserDelegate: TempList is empty, ClientName: " & TempClientName)
        End If
    End Sub

    Private Sub ProcessNotLoggedInUser(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass)
        Me.Invoke(ObjDelegate_ProcessNotLoggedInUserDelegate, TempClientName, TempClientIP, TempList, TempChatServer)
    End Sub

    ''' <summary>
    ''' Handles the only command accepted before login: "[login]", matched case-insensitively, with
    ''' the list [login, user name, credential]; any other first entry is ignored without a reply.
    ''' The connection's nick is set to the claimed name at once so replies can be addressed to it.
    ''' For an unknown or already connected name, the nick becomes the name plus "Error", so the
    ''' refusal and "[Disconnect]" reach this connection only and never a session holding the plain
    ''' name.
    ''' </summary>
    Private Sub ProcessNotLoggedInUserDelegate(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempList As List(Of String), ByRef TempChatServer As ChatServerClass)
        Dim MyUser As UserClass

        ' Case-insensitive only here; the logged-in dispatcher matches commands exactly.
        Select Case LCase(TempList(0))
            Case "[login]"
                TempClientName = TempList(1)

                'Is not logged in:
                MyUser = Nothing
                MyUser = Prg.FindUser(TempClientName, "")
                TempChatServer._clientNick = TempClientName
                If Not IsNothing(MyUser) Then
                    ' A user already marked Connected cannot log in a second time.
                    If Not MyUser.Status = UserClass.eStatus.Connected Then
                        ' While the checks run, the status is LogingIn and LoggedIn stays False,
                        ' so ServerEventGotMessageDelegate drops any message sent under this name.
                        MyUser.Status = UserClass.eStatus.LogingIn
                        MyUser.LoggedIn = False

                        ' The IP is stored before the checks, so ServerEventRemovedClient can find
                        ' this user by address even when the login is refused.
                        MyUser.IP = TempClientIP
                        ' Shows the LogingIn state in the grid. The access test that follows
                        ' reduces to AllowRemoteConnections Or VerifyRemoteConnection(IP): a user
                        ' without remote permission must come from loopback or the server's own
                        ' three-part address prefix.
                        UpdateUserInfo(MyUser)

                        'Local IP:
                        If MyUser.AllowRemoteConnections Or (Not MyUser.AllowRemoteConnections And VerifyRemoteConnection(TempClientIP)) Then

                            'Right password:
                            If MyUser.Password = General.Decrypt(MyUser.Password, TempList(2)) Then
                                ' Login succeeds when decrypting the third list entry with the
                                ' stored password as key gives back the stored password, so the
                                ' client sends the password encrypted under itself and not in
                                ' plain form.
                                MyUser.Status = UserClass.eStatus.Connected

                                'Reset the last idle timer when the user logs on:
                                MyUser.ResetIdleTimeLeft()
                                UpdateUserInfo(MyUser)

                                'Done:
                                MyUser.RandomKey = General.GenerateSecurityKey(16, "")
                                Prg.ChatServer.SendValue(MyUser.Name, "[Connected]", General.Encrypt(MyUser.Password, MyUser.RandomKey), False, False)

                                Prg.ChatServer.SendValue(MyUser.Name, "[SetUID]", MyUser.UID, False, True)
                                ' LoggedIn is set only after "[Connected]" and "[SetUID]" have
                                ' been sent, so the session starts accepting commands once the
                                ' client has its UID.
                                MyUser.LoggedIn = True
                                MonitorUserConnected(MyUser)
                            Else
                                'Password does not match:
                                Prg.ChatServer.SendMsgbox(TempClientName, Prg.Language.Translate("Wrong password."), False, False)
                                Prg.ChatServer.SendMessage(MyUser.Name, "[Disconnect]", True, False)
                                ' PasswordError and RemoteNotAllowed are the two statuses that
                                ' ProcessDisconnectedUser leaves in place when the refused
                                ' connection closes.
                                MyUser.Status = UserClass.eStatus.PasswordError
                                UpdateUserInfo(MyUser)

                                MyUser.LoggedIn = False
                            End If
                        Else
                            'Remote access not allowed and offsite IP:
                            Prg.ChatServer.SendMsgbox(TempClientName, Prg.Language.Translate("Remote access not allowed."), False, False)
                            Prg.ChatServer.SendMessage(MyUser.Name, "[Disconnect]", True, False)
                            MyUser.Status = UserClass.eStatus.RemoteNotAllowed
                            UpdateUserInfo(MyUser)

                            MyUser.LoggedIn = False
                        End If
                    Else
                        'Already connected:
                        TempChatServer._clientNick = TempClientName & "Error"
                        Prg.ChatServer.SendMsgbox(TempClientName & "Error", Prg.Language.Translate("Already connected."), False, False)
                        Prg.ChatServer.SendMessage(TempClientName & "Error", "[Disconnect]", True, False)
                    End If
                Else
                    'User not found:
                    TempChatServer._clientNick = TempClientName & "Error"
                    Prg.ChatServer.SendMsgbox(TempClientName & "Error", Prg.Language.Translate("User not found") & ": " & TempClientName, False, False)
                    Prg.ChatServer.SendMessage(TempClientName & "Error", "[Disconnect]", True, False)
                End If
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Opens a request from TempUser to another user. The list needs more than two entries,
    ''' [requestee, function, arguments...]; a shorter list only has its contents logged. The
    ''' requestee must exist in FindUser, be Connected, have no request already matching
    ''' FindRequest, and list the function among its supported ones; each failure is answered to the
    ''' requester as [RequestError, reason, name]. An empty requestee entry is ignored without a
    ''' reply. For example, [UserB, Print, doc] stores the request and sends [Print, doc] to UserB.
    ''' </summary>
    Private Sub ProcessRequest(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim TempListString As String
        Dim i As Integer

        Dim MyRequest As New RequestClass
        MyRequest.Requester = TempUser
        If TempList.Count > 2 Then
            MyRequest.RequestName = TempList(1)

            'Get the user UID or user name:
            If Not TempList(0) = "" Then
                MyRequest.Requestee = Prg.FindUser(TempList(0), "")
                If Not IsNothing(MyRequest.Requestee) Then
                    'Is user connected?
                    If MyRequest.Requestee.Status = UserClass.eStatus.Connected Then
                        'Is the user currently processing a request?
                        If IsNothing(Prg.FindRequest(MyRequest)) Then
                            'Find if the function is supported:
                            If MyRequest.Requestee.SupportedFunctions.Contains(MyRequest.RequestName) Then
                                ' Only the requestee entry is removed; the function name stays
                                ' first, which is the value ProcessReply later matches against
                                ' RequestName.
                                Prg.Requests.Add(MyRequest)
                                TempList.RemoveAt(0)
                                Prg.ChatServer.SendList(MyRequest.Requestee.Name, TempList)
                            Else
                                'Function is not supported:
                                Dim TempNewList As New List(Of String)
                                TempNewList.Add("[RequestError]")
                                TempNewList.Add("[RequestNotSupported]")
                                TempNewList.Add(MyRequest.Requestee.Name)
                                Prg.ChatServer.SendList(TempUser.Name, TempNewList)
                            End If
                        Else
                            'Is already being processed:
                            Dim NewTempList As New List(Of String)
                            NewTempList.Add("[RequestError]")
                            NewTempList.Add("[RequestAlreadyBeingProcessed]")
                            NewTempList.Add(MyRequest.Requestee.Name)
                            Prg.ChatServer.SendList(TempUser.Name, NewTempList)
                        End If
                    Else
                        'User is not connected:
                        Dim NewTempList As New List(Of String)
                        NewTempList.Add("[RequestError]")
                        NewTempList.Add("[UserNotConnected]")
                        NewTempList.Add(MyRequest.Requestee.Name)
                        Prg.ChatServer.SendList(TempUser.Name, NewTempList)
                    End If
                Else
                    'User not found:
                    Dim NewTempList As New List(Of String)
                    NewTempList.Add("[RequestError]")
                    NewTempList.Add("[UserNotFound]")
                    NewTempList.Add(TempList(0))
                    Prg.ChatServer.SendList(TempUser.Name, NewTempList)
                End If
            End If

        Else
            'Too few values, log an error:
            TempListString = ""
            i = 0
            For i = 0 To TempList.Count - 1
                TempListString = TempListString & TempList(i) & vbCrLf
            Next i
            Prg.ErrorManager.AddError("Server request error from: " & TempClientName & vbCrLf & "TempListCount: " & TempList.Count.ToString & vbCrLf & "TemplistValues:" & vbCrLf & TempListString)
        End If
    End Sub

    ''' <summary>
    ''' Sends a requestee's answer back. Each stored request whose requestee is this user and whose
    ''' name equals the first list entry gets "[Reply]" and the requestee's name put in front, the
    ''' list goes to the requester, and the request is removed. Prg.Requests is indexed from 1, and
    ''' the loop runs from the end so removing an item does not shift the ones still to be visited.
    ''' A reply that matches no request is dropped.
    ''' </summary>
    Private Sub ProcessReply(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim MyCounter As Integer
        Dim CollectionX As New Collection

        For MyCounter = Prg.Requests.Count To 1 Step -1
            If (Prg.Requests.Item(MyCounter).Requestee Is TempUser) And (Prg.Requests.Item(MyCounter).RequestName = TempList(0)) Then
                TempList.Insert(0, "[Reply]")
                TempList.Insert(1, Prg.Requests.Item(MyCounter).Requestee.Name)
                Prg.ChatServer.SendList(Prg.Requests.Item(MyCounter).Requester.Name, TempList)

                'Remove the request from the list:
                If MyCounter <= Prg.Requests.Count Then
                    Prg.Requests.Remove(MyCounter)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates the user named by the second list entry, with the translated word "Password" as its
    ''' first password and False as the third argument, where the admin bootstrap in fServer_Load
    ''' passes True. It then saves the users file, adds a grid row and announces the user as
    ''' "UID:hex name". When Prg.AddUser refuses, the sender is told the name already exists.
    ''' </summary>
    Private Sub ProcessAddUser(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim NewUser As UserClass

        If Prg.AddUser(TempList(1), Prg.Language.Translate("Password"), False) Then
            Prg.SaveUsers(Prg.Settings.DataPath & UserClass.ClassFile)
            NewUser = Prg.FindUser(TempList(1), "")
            Me.Invoke(ObjDelegate_gConnections_AddRow, NewUser)
            MonitorUserAdded(NewUser.UID & ":" & General.StringToHex(TempList(1)), TempUser.UID)
        Else
            Prg.ChatServer.SendMsgbox(TempClientName, Prg.Language.Translate("User name already exists."), False, True)
        End If
    End Sub

    ''' <summary>
    ''' The second list entry is a UID, the key of Prg.Users, and an admin cannot delete their own
    ''' account. On success, Prg.Users is updated and the file saved before the row removal, so the
    ''' count label that the removal refreshes is already one lower; the "[UserDeleted]" reply and
    ''' the monitor event follow.
    ''' </summary>
    Private Sub ProcessDeleteUser(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        If Prg.Users.Contains(TempList(1)) Then
            'Make sure it's not the current/logged in user:
            If Not TempList(1) = TempUser.UID Then
                Prg.Users.Remove(TempList.Item(1))
                Prg.SaveUsers(Prg.Settings.DataPath & UserClass.ClassFile)
                Me.Invoke(ObjDelegate_gConnections_RemoveRow, TempList(1))
                Prg.ChatServer.SendValue(TempClientName, "[UserDeleted]", TempList(1), False, True)
                MonitorUserDeleted(TempList(1))
            Else
                Prg.ChatServer.SendMsgbox(TempClientName, Prg.Language.Translate("You can't delete your own account."), False, True)
            End If
        Else
            Prg.ChatServer.SendMsgbox(TempClientName, Prg.Language.Translate("User not found."), False, True)
        End If
    End Sub

    ''' <summary>
    ''' Looks the UID in the second entry up directly in Prg.Users and sends that user's settings
    ''' list tagged "[UserClass]".
    ''' </summary>
    Private Sub ProcessGetUser(ByVal TempClientName As String, ByRef TempList As List(Of String))
        Dim TempUserID As String = "", TempUserClassList As List(Of String)

        TempUserID = TempList(1)
        TempUserClassList = Prg.Users.Item(TempUserID).GetSettingsList
        Prg.ChatServer.SendClass(TempClientName, "[UserClass]", TempUserClassList)
    End Sub

    Private Sub ProcessGetUserCount(ByVal TempClientName As String, ByRef TempList As List(Of String))
        Prg.ChatServer.SendValue(TempClientName, "[UserCount]", Format(Prg.Users.Count), False, True)
    End Sub

    ''' <summary>
    ''' Builds "[ConnectionStatus]" followed by one "UID:True" or "UID:False" entry per user, taken
    ''' from LoggedIn rather than Status, so a user still in LogingIn reports False.
    ''' </summary>
    Private Sub ProcessGetConnectionStatus(ByVal TempClientName As String, ByRef TempList As List(Of String))
        Dim MyList As New List(Of String)
        Dim TempUser As UserClass

        MyList.Add("[ConnectionStatus]")
        For Each TempUser In Prg.Users
            MyList.Add(TempUser.UID & ":" & CStr(TempUser.LoggedIn))
        Next
        Prg.ChatServer.SendList(TempClientName, MyList)
    End Sub

    ''' <summary>
    ''' Names are hex-encoded, so the colon used as a separator can only appear once in each
    ''' "UID:hexname" entry.
    ''' </summary>
    Private Sub ProcessGetUserUIDsWithNames(ByVal TempClientName As String, ByRef TempList As List(Of String))
        Dim MyList As List(Of String) = Nothing
        Dim TempUser As UserClass = Nothing

        MyList = New List(Of String)
        MyList.Add("[UserUIDsWithNames]")
        For Each TempUser In Prg.Users
            MyList.Add(TempUser.UID & ":" & General.StringToHex(TempUser.Name))
        Next
        Prg.ChatServer.SendList(TempClientName, MyList)
    End Sub

    ''' <summary>
    ''' Grants the lock on the user record whose UID is in the second entry when the lock is free or
    ''' already held by the requester, so locking again is harmless; otherwise the requester gets
    ''' "[CantLockUserClass]". A missing record gets no reply. ProcessModifyUser accepts changes
    ''' only from the lock holder.
    ''' </summary>
    Private Sub ProcessLockUserClass(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim UserObject As UserClass = Nothing

        UserObject = Prg.Users.Item(TempList(1))
        If Not IsNothing(UserObject) Then
            If UserObject.LockedOwner Is TempUser Or IsNothing(UserObject.LockedOwner) Then
                UserObject.LockedOwner = TempUser
                Prg.ChatServer.SendValue(TempClientName, "[LockedUserClass]", TempList(1), False, True)
            Else
                Prg.ChatServer.SendValue(TempClientName, "[CantLockUserClass]", TempList(1), False, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlocking uses the same test as locking: a record held by someone else stays locked and the
    ''' sender gets no reply.
    ''' </summary>
    Private Sub ProcessUnlockUserClass(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim UserObject As UserClass = Nothing

        UserObject = Prg.Users.Item(TempList(1))
        If Not IsNothing(UserObject) Then
            'If he's the owner, or noone had it locked before:
            If UserObject.LockedOwner Is TempUser Or IsNothing(UserObject.LockedOwner) Then
                UserObject.LockedOwner = Nothing
                Prg.ChatServer.SendValue(TempClientName, "[UnlockedUserClass]", TempList(1), False, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a settings list to the user whose UID is the second entry, only when the sender is
    ''' the LockedOwner read from a copy of that user, so a client must send "[LockUserClass]"
    ''' first. Two copies are taken before the change: TempNewUser keeps the old values, and NewUser
    ''' gets the new ones through SetSettingsList(..., False) so MonitorUserClassModification can
    ''' compare the names. The stored user is changed by the second SetSettingsList call, then
    ''' saved, and "[UserModified]" goes to the user under the new name.
    ''' </summary>
    Private Sub ProcessModifyUser(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim TempUserID As String = "", i As Integer
        Dim TempNewUser As New UserClass
        Dim NewUser As New UserClass

        TempUserID = TempList(1)
        Prg.Users.Item(TempUserID).CopyTo(TempNewUser)
        Prg.Users.Item(TempUserID).CopyTo(NewUser)

        'Process the changes:
        If TempUser Is TempNewUser.LockedOwner Then
            If Not IsNothing(TempNewUser) Then
                NewUser.SetSettingsList(TempList, False)
                NewUser.UID = TempUserID
                Prg.Users.Item(TempUserID).SetSettingsList(TempList)
                Prg.SaveUsers(Prg.Settings.DataPath & UserClass.ClassFile)
                Prg.ChatServer.SendMessage(NewUser.Name, "[UserModified]", False, True)
                MonitorUserClassModification(TempNewUser, NewUser)
            Else
                Prg.ChatServer.SendMsgbox(TempClientName, "Error UserID not found in [ModifyUser]", False, True)
            End If
        Else
            ' Without the lock the sender is told "[CantLockUserClass]" for that UID.
            Prg.ChatServer.SendValue(TempClientName, "[CantLockUserClass]", TempList(1), False, True)
        End If
    End Sub

    ''' <summary>
    ''' Subscribes TempUser to the event named by the second list entry.
    ''' </summary>
    Private Sub ProcessMonitor(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)
        Dim MyMonitor As New MonitorClass
        MyMonitor.User = TempUser
        MyMonitor.EventName = TempList(1)
        General.Monitor.Add(MyMonitor)
    End Sub

    ''' <summary>
    ''' Replaces rather than extends the list, so a client has to send all its functions in one
    ''' message.
    ''' </summary>
    Private Sub ProcessAddSupportedFunctions(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass)

        If Not IsNothing(TempUser) Then
            TempUser.SupportedFunctions = New List(Of String)
            General.AddStringListToStringList(TempList, TempUser.SupportedFunctions)
        End If
    End Sub

    ''' <summary>
    ''' Forwards a call to the first connected user in Prg.Users order whose supported functions
    ''' include the first entry, after inserting the caller's name second; the flag stops later
    ''' supporters from getting it. For example, [Print, doc] from UserA reaches the supporter as
    ''' [Print, UserA, doc]. It returns True once sent and False when nothing was sent, leaving the
    ''' list unchanged.
    ''' </summary>
    Private Function ProcessSupportedFunctions(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass) As Boolean
        Dim TempUser2 As UserClass
        Dim TempNotFound As Boolean = False

        If Not IsNothing(TempUser) Then
            For Each TempUser2 In Prg.Users
                If TempUser2.IsConnected Then
                    If TempUser2.SupportedFunctions.Contains(TempList(0)) And Not TempNotFound Then
                        TempList.Insert(1, TempClientName)
                        Prg.ChatServer.SendList(TempUser2.Name, TempList)
                        TempNotFound = True
                    End If
                End If
            Next
        End If

        Return TempNotFound
    End Function

    ''' <summary>
    ''' Treats the first entry as a user name, matched exactly including case, and sends the rest of
    ''' the list to that connected user; e.g. [UserB, hello] sends [hello] to UserB. Returns True
    ''' once sent, and otherwise leaves the list unchanged.
    ''' </summary>
    Private Function ProcessUserName(ByVal TempClientName As String, ByRef TempList As List(Of String), ByRef TempUser As UserClass) As Boolean
        Dim TempUser2 As UserClass
        Dim TempNotFound As Boolean = False

        If Not IsNothing(TempUser) Then
            For Each TempUser2 In Prg.Users
                If TempUser2.IsConnected Then
                    If TempUser2.Name = TempList(0) And Not TempNotFound Then
                        TempList.RemoveAt(0)
                        Prg.ChatServer.SendList(TempUser2.Name, TempList)
                        TempNotFound = True
                    End If
                End If
            Next
        End If

        Return TempNotFound
    End Function

    ''' <summary>
    ''' When remote access is enabled, passes the port to the configured web address and shows the
    ''' address it returns. LastUpdated holds year, month, day and hour as one digit string, so the
    ''' page is called at most once per clock hour, or whenever the label text is shorter than five
    ''' characters, as with the initial "-". An error text from GetSetRemoteAddress is shown and
    ''' stamped the same way, so it is retried only in the next hour; the settings are saved so the
    ''' stamp survives a restart.
    ''' </summary>
    Private Sub UpdateRemoteIP()
        Dim TempAddress As String

        If Prg.Server.RemoteEnabled Then
            'Update remote address:
            If Prg.Server.LastUpdated <> Now.Year.ToString & Format(Now.Month, "00") & Format(Now.Day, "00") & Format(Now.Hour, "00") Or lRemoteAddress.Text.Length < 5 Then
                RemoteAddress = GetSetRemoteAddress(Prg.Server.RemoteWebAddress, Prg.Server.RemotePassword, CStr(Prg.ChatServer.PortNo))

                TempAddress = ""
                TempAddress = Prg.Language.Translate("Remote Address") & ": " & RemoteAddress
                ' Goes through Invoke so the label is set on the UI thread.
                Me.Invoke(ObjDelegate_UpdateObjectDelegate, lRemoteAddress, "Text", TempAddress)
                Prg.Server.LastUpdated = Now.Year.ToString & Format(Now.Month, "00") & Format(Now.Day, "00") & Format(Now.Hour, "00")
                Prg.Settings.Save(Prg.SettingObjects, Prg.EncryptionKey)

                'Show popup:
                NotifyIcon1.BalloonTipTitle = Prg.Language.Translate("VelsaTor")
                NotifyIcon1.BalloonTipText = Prg.Language.Translate("Updated remote address:") & " " & RemoteAddress
                NotifyIcon1.ShowBalloonTip(5000)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets a property by name through General.SetPropertyValue; UpdateRemoteIP runs it through
    ''' Invoke.
    ''' </summary>
    Private Sub UpdateObjectDelegate(ByRef TempObject As Object, ByVal TempPropertyName As String, ByRef TempPropertyValue As Object)
        General.SetPropertyValue(TempObject, TempPropertyName, TempPropertyValue)
    End Sub

    Private Function VerifyRemoteConnection(ByVal TempClientIP As String) As Boolean
        Dim TempReturn As Boolean = False

        If TempClientIP.StartsWith("127.0.0.") Then
            'Loopback, allow remote access...
            TempReturn = True
        Else
            'Not local!
            'Get local IP (What about wifi and other network access?):
            Dim MyString As String
            MyString = General.GetIPAddress(System.Net.Dns.GetHostName)

            'Extract the subnet, assuming the network in 255,255,255,0 net and just getting the first 3 octets:
            MyString = General.GetStringSection(MyString, ".", 1) + "." + General.GetStringSection(MyString, ".", 2) + "." + General.GetStringSection(MyString, ".", 3) + "."

            If TempClientIP.StartsWith(MyString) Then
                'Same network, allow:
                TempReturn = True
            Else
                TempReturn = False
            End If
        End If

        Return TempReturn
    End Function

    ''' <summary>
    ''' The first remaining entry is the event name; the whole list, event name included, goes to
    ''' that event's subscribers, and nothing is sent when it has none.
    ''' </summary>
    Private Sub ProcessExternalMonitor(ByRef TempList As List(Of String))
        Dim TempCollection As New Collection

        'Get all monitors:
        TempCollection = General.ProcessMonitorEvent(TempList(0))

        'Send the monitor to all those subcribed:
        If TempCollection.Count > 0 Then
            Prg.ChatServer.SendMonitorEvent(TempCollection, TempList, "")
        End If
    End Sub

    ''' <summary>
    ''' Sends ["[EventUserAdded]", "UID:hex name"] to the subscribers of that event.
    ''' </summary>
    Private Sub MonitorUserAdded(ByVal TempUserIDAndName As String, Optional ByVal TempExcludeUserID As String = "")
        Dim TempCollection As New Collection
        Dim TempList As New List(Of String)

        'Prepare the list:
        TempList.Add("[EventUserAdded]")
        TempList.Add(TempUserIDAndName)

        'Get all monitors:
        TempCollection = General.ProcessMonitorEvent("[EventUserAdded]")

        'Send the monitor to all those subcribed:
        If TempCollection.Count > 0 Then
            Prg.ChatServer.SendMonitorEvent(TempCollection, TempList, "")
        End If
    End Sub

    ''' <summary>
    ''' Besides sending "[EventUserConnected]" with the UID to subscribers, it shows the tray
    ''' balloon for the new connection; the disconnect balloon is shown by ProcessDisconnectedUser.
    ''' </summary>
    Private Sub MonitorUserConnected(ByRef TempUser As UserClass)
        Dim TempCollection As New Collection
        Dim TempList As New List(Of String)

        'Prepare the list:
        TempList.Insert(0, "[EventUserConnected]")
        TempList.Insert(1, TempUser.UID)

        'Get all monitors:
        TempCollection = General.ProcessMonitorEvent("[EventUserConnected]")

        'Send the monitor to all those subcribed:
        If TempCollection.Count > 0 Then
            Prg.ChatServer.SendMonitorEvent(TempCollection, TempList, TempUser.UID)
        End If

        'Show the balloon:
        NotifyIcon1.BalloonTipTitle = Prg.Language.Translate("VelsaTor")
        NotifyIcon1.BalloonTipText = Prg.Language.Translate("User connected:") & " " & TempUser.Name
        NotifyIcon1.ShowBalloonTip(5000)
    End Sub

    ''' <summary>
    ''' The disconnect event carries both the UID and the plain name, while the connect event sends
    ''' only the UID.
    ''' </summary>
    Private Sub MonitorUserDisconnected(ByRef TempUser As UserClass)
        Dim TempCollection As New Collection
        Dim TempList As New List(Of String)

        If Not IsNothing(TempUser) Then
            'Prepare the list:
            TempList.Add("[EventUserDisconnected]")
            TempList.Add(TempUser.UID)
            TempList.Add(TempUser.Name)

            'Get all monitors:
            TempCollection = General.ProcessMonitorEvent("[EventUserDisconnected]")

            'Send the monitor to all those subcribed:
            If TempCollection.Count > 0 Then
                Prg.ChatServer.SendMonitorEvent(TempCollection, TempList, TempUser.UID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The event list is the stored user's full settings list with "[EventUserModified]" and the
    ''' UID put in front, so it reflects the record after the change. A changed name is also passed
    ''' to ChatServer.ModifyNick with the old name, and the grid row is refreshed before subscribers
    ''' are told.
    ''' </summary>
    Private Sub MonitorUserClassModification(ByRef TempOldClass As UserClass, ByRef TempNewClass As UserClass)
        Dim TempCollection As New Collection
        Dim TempList As New List(Of String)

        'Prepare the list:
        TempList = Prg.Users.Item(TempNewClass.UID).GetSettingsList
        TempList.Insert(0, "[EventUserModified]")
        TempList.Insert(1, TempNewClass.UID)

        'Get all monitors:
        TempCollection = General.ProcessMonitorEvent("[EventUserModified]")
        If Not TempOldClass.Name = TempNewClass.Name Then
            Prg.ChatServer.ModifyNick(TempOldClass.Name, TempNewClass.Name)
            UpdateUserInfo(TempNewClass)
        End If

        'Send the monitor to all those subcribed:
        If TempCollection.Count > 0 Then
            Prg.ChatServer.SendMonitorEvent(TempCollection, TempList, "")
        End If
    End Sub

    ''' <summary>
    ''' Carries only the deleted UID.
    ''' </summary>
    Private Sub MonitorUserDeleted(ByVal TempUserID As String)
        Dim TempCollection As New Collection
        Dim TempList As New List(Of String)

        'Prepare the list:
        TempList.Add("[EventUserDeleted]")
        TempList.Add(TempUserID)

        'Get all monitors:
        TempCollection = General.ProcessMonitorEvent("[EventUserDeleted]")

        'Send the monitor to all those subcribed:
        If TempCollection.Count > 0 Then
            Prg.ChatServer.SendMonitorEvent(TempCollection, TempList, "")
        End If
    End Sub

    ''' <summary>
    ''' Calls the web address with password and port as query parameters and returns the page's body
    ''' text. With a hosted WebBrowser it navigates, then pumps messages with Application.DoEvents
    ''' until loading completes or 5000 ms pass; this keeps the form responsive but lets other
    ''' handlers, timers included, run during the wait. Text of 1 to 20 characters is taken as the
    ''' address; empty or longer text, or an offline or busy browser, yields a translated message
    ''' that the caller shows in place of an address.
    ''' </summary>
    Private Function GetSetRemoteAddress(ByVal TempWebAddress As String, ByVal TempPassword As String, ByVal TempPort As String) As String
        Dim TempWebbrowser As WebBrowser
        Dim TempStopwatch As New Stopwatch
        Dim TempDocumentText As String

        TempWebbrowser = New WebBrowser
        If TempWebbrowser.IsOffline Then
            Return Prg.Language.Translate("Web browser if offline.")
        Else
            ' Navigation starts only from a fresh or finished browser; a browser created just
            ' above is normally Uninitialized.
            If TempWebbrowser.ReadyState = WebBrowserReadyState.Uninitialized Or TempWebbrowser.ReadyState = WebBrowserReadyState.Complete Then
                'Navigate to the web page and wait fot the address to return:
                TempWebbrowser.Navigate(TempWebAddress & "?password=" & TempPassword & "&port=" & TempPort)
                TempStopwatch.Start()

                Do
                    Application.DoEvents()
                Loop Until TempWebbrowser.ReadyState = WebBrowserReadyState.Complete Or TempStopwatch.ElapsedMilliseconds > 5000

                'Get the document:
                If Not IsNothing(TempWebbrowser.Document) Then
                    'Get the text of the document:
                    TempDocumentText = TempWebbrowser.Document.Body.OuterText
                    If Not TempDocumentText = "" Then
                        If Len(TempDocumentText) <= 20 Then
                            Return TempDocumentText
                        Else
                            Return Prg.Language.Translate("Error on web page.")
                        End If
                    Else
                        Return Prg.Language.Translate("Could not connect.")
                    End If
                Else
                    'Mono's WebBrowser loads no document: the page is read over HTTP.
                    TempDocumentText = General.DownloadWebFile(TempWebAddress & "?password=" & TempPassword & "&port=" & TempPort)
                    ' The same rules as the browser branch: empty text is a connection failure, up
                    ' to 20 characters is the address, and anything longer is a page error.
                    Return If(TempDocumentText = "", Prg.Language.Translate("Could not connect."), If(Len(TempDocumentText) <= 20, TempDocumentText, Prg.Language.Translate("Error on web page.")))
                End If
            Else
                Return Prg.Language.Translate("Web browser is not ready.")
            End If
        End If
    End Function

    ''' <summary>
    ''' Stores the chosen folder with a trailing backslash, since file paths are built by appending
    ''' names such as UserClass.ClassFile. Cancelling leaves DataPath empty, and fServer_Load treats
    ''' that as a reason to exit.
    ''' </summary>
    Private Sub SelectDataPath()
        Dim TempFolderBrowser As New FolderBrowserDialog

        TempFolderBrowser.Description = Prg.Language.Translate("[Select Data File Path]")
        TempFolderBrowser.ShowDialog()
        If Not TempFolderBrowser.SelectedPath = "" Then
            Prg.Settings.DataPath = TempFolderBrowser.SelectedPath
            If Not Prg.Settings.DataPath.EndsWith("\") Then
                Prg.Settings.DataPath = Prg.Settings.DataPath & "\"
            End If
        Else
            Prg.Settings.DataPath = ""
        End If
    End Sub

    ''' <summary>
    ''' Startup runs in a fixed order: error balloons first, so later failures can be shown; then
    ''' the encryption key and the resource and program paths. The language file is loaded before
    ''' the data-path dialog, because that dialog is translated, followed by settings, the users
    ''' file, the grid, the local address, Main and the first remote-address update. The form and
    ''' headers are translated after the grid is filled, and only at the end does the form hide
    ''' itself and start Timer1, so no tick runs before users are loaded.
    ''' </summary>
    Private Sub fServer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TempUser As UserClass

        'Initialize the event handler for the notify icon error:
        Prg.ErrorManager.MyNotifyIcon = NotifyIcon1
        Prg.ErrorManager.BalloonTitle = "VelsaTor"
        Prg.ErrorManager.BalloonText = "An error occured."

        Try
        ' A failure here is only logged, and loading continues.
        Prg.EncryptionKey = General.Decrypt(General.StringToHex("KEY_PASSWORD_PLACEHOLDER"), General.HexToString("ENCRYPTED_KEY_HEX_PLACEHOLDER"))
        Catch ex As Exception
            Prg.ErrorManager.AddError("fServer->Load: EncryptionKey: " & ex.Message)
        End Try
        ClientsTotalObject = GroupBox1

        lLocalAddress.Text = ""
        lRestart.Text = ""
        lRemoteAddress.Text = "-"
        lRequestCount.Text = ""

        'Set system information for resources, programs, etc...
        Prg.ResourcePath = Application.ExecutablePath
        ' The Resources folder sits beside the executable; LastIndexOfAny accepts either slash,
        ' but the rest of the path is built with backslashes.
        Prg.ResourcePath = Prg.ResourcePath.Substring(0, Prg.ResourcePath.LastIndexOfAny("\/")) & "\Resources\"
        Prg.ProgramPath = Application.LocalUserAppDataPath
        If Not Prg.ProgramPath.EndsWith("\") Then
            Prg.ProgramPath = Prg.ProgramPath & "\"
        End If
        Prg.Settings.SettingsDataFile = "IO Server Data.txt"

        'Select data path:
        Prg.Language.Load(Prg.ResourcePath & "Language.txt")
        Prg.Settings.LoadDataPath()
        ' An empty data path, on first run, leads to the folder dialog; cancelling it ends the
        ' process with End before anything else is loaded.
        If Prg.Settings.DataPath = "" Then
            SelectDataPath()
            If Not Prg.Settings.DataPath = "" Then
                Prg.Settings.SaveDataPath()
            Else
                MsgBox(Prg.Language.Translate("Operation canceled, the server will now end."))
                NotifyIcon1.Dispose()
                End
            End If
        End If

        'Load settings:
        If Not Prg.Settings.Load(Prg.SettingObjects) Then
            ' Settings that fail to load also end the process; NotifyIcon1 is disposed first so
            ' its tray icon does not stay behind after End.
            MsgBox(Prg.Language.Translate("fServer->Load: Could not load file: ") & Prg.Settings.DataPath & Prg.Settings.SettingsDataFile)
            NotifyIcon1.Dispose()
            End
        End If

        'Copy the default files if they don't exit:
        If Not System.IO.File.Exists(Prg.Settings.DataPath & UserClass.ClassFile) Then
            ' On first run the users file is seeded from the copy under Resources.
            System.IO.File.Copy(Prg.ResourcePath & UserClass.ClassFile, Prg.Settings.DataPath & UserClass.ClassFile)
        End If

        'Load users:
        Prg.LoadUsers(Prg.Settings.DataPath & UserClass.ClassFile)

        'If no users are defined (or DB is empty):
        If Not Prg.Server.AdminUser.Name = "" And Prg.Users.Count = 0 Then
            'Copy the admin password and name first if the users file doesn't exist:
            If Prg.AddUser(Prg.Server.AdminUser.Name, Prg.Server.AdminUser.Password, True) Then
                ' With an admin name configured and no users loaded, that admin is added as the
                ' first user with True as the admin flag, and the file is saved.
                Prg.Server.AdminUser.Status = UserClass.eStatus.OffLine
                Prg.SaveUsers(Prg.Settings.DataPath & UserClass.ClassFile)
            Else
                Prg.ErrorManager.AddError(Prg.Language.Translate("Could not add Admin user."))
            End If
        Else
            ' Otherwise the first user in Prg.Users (index 1) supplies the admin name and password
            ' that guard closing and configuration.
            Prg.Server.AdminUser.Name = Prg.Users.Item(1).Name
            Prg.Server.AdminUser.Password = Prg.Users.Item(1).Password
        End If

        'Add users to the grid:
        For Each TempUser In Prg.Users
            ' Called directly, without Invoke, because Load runs on the UI thread.
            Update_gConnections_AddRow(TempUser)
        Next

        'Title and port:
        lServerPort.Text = Prg.Language.Translate("Port") & ": " & Format(Prg.ChatServer.PortNo)

        'Find the local IP address(es):
        Dim strHostName As String = Nothing
        strHostName = System.Net.Dns.GetHostName()
        ' Only the address that General.GetIPAddress returns for the host name is shown;
        ' VerifyRemoteConnection derives its subnet prefix from the same call.
        LocalAddress = General.GetIPAddress(strHostName)
        lLocalAddress.Text = Prg.Language.Translate("Local Address") & ": " & LocalAddress

        'Run main:
        Main()
        UpdateRemoteIP()

        'Translate:
        ClientsTotalObject.Text = Prg.Language.Translate("Users") & " (" & Format(Prg.Users.Count) & ")"
        Prg.Language.TranslateForm(Me)
        Prg.Language.TranslateMenu(MenuFile)
        Prg.Language.TranslateMenu(ContextMenuStrip1)

        ' Column 0 keeps its designer header; headers 1 to 4 get the translated texts that
        ' GridFindHeaderCol looks up, so every cell update depends on these lines.
        gConnections.Columns(1).HeaderText = Prg.Language.Translate("Name")
        gConnections.Columns(2).HeaderText = Prg.Language.Translate("Status")
        gConnections.Columns(3).HeaderText = Prg.Language.Translate("IP")
        gConnections.Columns(4).HeaderText = Prg.Language.Translate("Idle")
        gConnections.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight

        'Hide the form and enable the timer:
        General.LoadFormPosition(Me, True, False)
        ' The server starts hidden in the tray; the tray icon's double-click or its Open menu item
        ' shows it.
        Me.Hide()
        ' Timer1 polls the listener, so connections are accepted only from here on.
        Timer1.Enabled = True

        'Restore error manager parameters:
        Prg.ErrorManager.BalloonTitle = Prg.Language.Translate("VelsaTor")
        Prg.ErrorManager.BalloonText = Prg.Language.Translate("An error occured.")
    End Sub

    ''' <summary>
    ''' For every close except a Windows shutdown, the user has to confirm, and when an admin
    ''' password is set and RequirePasswordForClose is on, that password must be entered too. Only
    ''' then are all client entries cleared and the tray icon disposed; any refusal cancels the
    ''' close.
    ''' </summary>
    Private Sub fServer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim AdminPassword As String
        Dim MyDialogOK As Boolean = True

        ' The window position is saved even when the close is then cancelled.
        General.SaveFormPosition(Me, True)

        'Exit the program and ask for a password if enabled:
        If Not e.CloseReason = CloseReason.WindowsShutDown Then
            If MsgBox(Prg.Language.Translate("Close the server?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                AdminPassword = ""
                If Not Prg.Server.AdminUser.Password = "" And Prg.Server.RequirePasswordForClose Then
                    AdminPassword = InputBox(Prg.Language.Translate("[Enter Admin Password]"))
                    ' ToLower on both sides makes this comparison ignore case, unlike the one in
                    ' mConfigure_Click.
                    If AdminPassword.ToLower = Prg.Server.AdminUser.Password.ToLower Then
                        MyDialogOK = True
                    Else
                        MyDialogOK = False
                        MsgBox(Prg.Language.Translate("The password you have entered is incorrect."))
                    End If
                End If
            Else
                MyDialogOK = False
            End If
        Else
            'Allow Windows to shut down:
        End If

        If MyDialogOK Then
            ChatServerClass.AllClients.Clear()
            NotifyIcon1.Dispose()
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Minimizing hides the window, leaving the tray icon as the way back.
    ''' </summary>
    Private Sub fServer_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        'Hide the form when Minimized:
        If WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Keeps a 10-pixel margin: GroupBox1 fills the client area above the status strip and
    ''' gConnections fills GroupBox1. For example, a 600-pixel-wide client area with GroupBox1.Left
    ''' at 10 gives a group box 580 pixels wide.
    ''' </summary>
    Private Sub fServer_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        GroupBox1.Width = Me.DisplayRectangle.Width - 10 - GroupBox1.Left
        GroupBox1.Height = Me.DisplayRectangle.Height - 10 - GroupBox1.Top - StatusStrip1.Height
        gConnections.Width = GroupBox1.Width - 10 - gConnections.Left
        gConnections.Height = GroupBox1.Height - 10 - gConnections.Top
    End Sub

    ''' <summary>
    ''' The admin password, when set and required, must match exactly, case included. After the
    ''' dialog, a settings change that needs a restart only shows the translated "Restart" note in
    ''' lRestart; nothing restarts on its own.
    ''' </summary>
    Private Sub mConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConfigure.Click
        Dim Allowed As Boolean = True, TempResult As String = ""

        'Check if the admin password is required:
        If Not Prg.Server.AdminUser.Password = "" And Prg.Server.RequirePasswordForConfiguration Then
            Allowed = False
            TempResult = InputBox(Prg.Language.Translate("[Enter Admin Password]"))
            If TempResult = Prg.Server.AdminUser.Password Then
                Allowed = True
            End If
        End If

        'Open settings:
        If Allowed Then
            fConfigure.ShowDialog()

            'See if a restart is required:
            If Prg.Settings.Restart Then
                lRestart.Text = "(" & Prg.Language.Translate("Restart") & ")"
                lRestart.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Goes through fServer_FormClosing like every other close, with its confirmation and password
    ''' prompts.
    ''' </summary>
    Private Sub mExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Accepts at most one pending TCP connection per tick by wrapping it in a new ChatServerClass,
    ''' then refreshes the request count and the Idle column without probing anyone; probing is left
    ''' to Timer2.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim newobj As ChatServerClass
        If ModServer.listener.Pending() Then
            newobj = New ChatServerClass(ModServer.listener.AcceptTcpClient())
        End If

        'Update stuffs...
        lRequestCount.Text = Prg.Language.Translate("Requests") & ": " & Format(Prg.Requests.Count)
        UpdateIdleTimes(False) 'Update all idle times.
    End Sub

    ''' <summary>
    ''' Timer2 does the slower work: the idle probe (TempTest True) and the hourly remote-address
    ''' check in UpdateRemoteIP.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'Test idle users and update the remote address:
        UpdateIdleTimes(True)
        UpdateRemoteIP()
    End Sub

    ''' <summary>
    ''' Restores the hidden window: Show, a Normal state to undo minimizing, then activation and
    ''' focus.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    Private Sub NotifyIcon1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove
        NotifyIcon1.Text = Prg.Language.Translate("VelsaTor")
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Shows the errors collected by Prg.ErrorManager, including those logged by the message
    ''' handlers.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Prg.ErrorManager.ShowErrors()
    End Sub

    ''' <summary>
    ''' Still passes through fServer_FormClosing, so the confirmation and password prompts apply
    ''' here as well.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        MenuRequestedClose = True
        Me.Close()
    End Sub
End Class
