Imports System.Net.Sockets

''' <summary>
''' Each instance wraps one accepted TcpClient, and shared members tie all instances together:
''' AllClients, the three events and the ProcessingBuffer lock. An instance built without a client
''' only carries the PortNo and BufferSize settings.
''' </summary>
Public Class ChatServerClass
    Private Worker As System.Threading.Thread
    Public PortNo As Integer = 5001
    Public BufferSize As Integer = 50000

    '--- the event type ---
    Public Delegate Sub NewClientEventHandler(ByVal TempClientName As String, ByVal TempClientIP As String)
    Public Shared Event NewClient As NewClientEventHandler
    Public Delegate Sub RemovedClientEventHandler(ByVal TempClientIP As String)
    Public Shared Event RemovedClient As RemovedClientEventHandler
    Public Delegate Sub GotMessageEventHandler(ByVal TempClientName As String, ByVal TempClientIP As String, ByRef TempMessage As List(Of String), ByRef ChatServer As ChatServerClass)
    Public Shared Event GotMessage As GotMessageEventHandler

    ''' <summary>
    ''' Maps each connection's remote endpoint string (address and port) to its ChatServerClass.
    ''' Broadcast, ModifyNick, ReceiveMessage and RemoveClient all lock this table before using it.
    ''' </summary>
    Public Shared AllClients As New Hashtable
    Private Const LF As Integer = 10

    '--- the client connection ---
    Private _client As Sockets.TcpClient
    Public _clientIP As String
    Public _clientNick As String
    Private partialStr As String
    Private data As Byte()
    ''' <summary>
    ''' The receive callback fills PendingBuffer under PendingLock, and the processing thread moves
    ''' it into MessageBuffer. MessageBuffer keeps text that has not yet formed a complete frame.
    ''' ProcessingBuffer is Shared, so frame parsing for every client runs one at a time.
    ''' </summary>
    Private MessageBuffer As String
    Private PendingBuffer As String
    Private PendingLock As New Object
    Private Shared ProcessingBuffer As New Object
    Public Shared ClassName As String = "[ChatServerClass]"

    Public Sub New(Optional ByVal client As TcpClient = Nothing)
        Try
            If Not client Is Nothing Then
                _client = client
                _clientIP = client.Client.RemoteEndPoint.ToString
                ' Add throws if this endpoint key is already present; the empty Catch swallows it
                ' and no read is started for that connection.
                AllClients.Add(_clientIP, Me)

                _client.ReceiveBufferSize = BufferSize
                ' The array must hold a full read, because each BeginRead asks for up to
                ' ReceiveBufferSize bytes into it.
                ReDim data(_client.ReceiveBufferSize - 1)

                ' Receive data until client disconnects
                _client.GetStream.BeginRead(data, 0, _client.ReceiveBufferSize, AddressOf ReceiveMessage, Nothing)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the two settings are copied; connection state stays with each instance.
    ''' </summary>
    Public Sub CopyTo(ByVal TempObject As ChatServerClass)
        TempObject.PortNo = PortNo
        TempObject.BufferSize = BufferSize
    End Sub
    ''' <summary>
    ''' Returns True if either PortNo or BufferSize differs; nothing else is compared.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As ChatServerClass) As Boolean
        Dim ReturnTemp As Boolean = False

        If BufferSize <> TempObject.BufferSize Then
            ReturnTemp = True
        End If
        If PortNo <> TempObject.PortNo Then
            ReturnTemp = True
        End If

        Return ReturnTemp
    End Function
    ''' <summary>
    ''' Writes code and value at matching positions in the two lists. Str puts a leading space
    ''' before a non-negative number, so Str(5001) gives " 5001", which Val in SetSettings reads
    ''' back as 5001.
    ''' </summary>
    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        TempCodes.Add(ClassName & "[PortNo]")
        TempValues.Add(Str(PortNo))
        TempCodes.Add(ClassName & "[BufferSize]")
        TempValues.Add(Str(BufferSize))
    End Sub
    ''' <summary>
    ''' Expects each code line to be followed by its value line. TempGetNextLine remembers the
    ''' previous line, so the list ["[ChatServerClass][PortNo]", " 5001"] sets PortNo to 5001 on the
    ''' second pass. A code as the last line changes nothing.
    ''' </summary>
    Public Sub SetSettings(ByVal TempList As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        Dim TempLine As String
        Dim TempGetNextLine As String = ""

        For Each TempLine In TempList
            Select Case TempGetNextLine
                Case ClassName & "[BufferSize]"
                    BufferSize = Val(TempLine)
                Case ClassName & "[PortNo]"
                    PortNo = Val(TempLine)
            End Select
            ' Cleared before the code check, so a value line is used once and never taken as a
            ' code itself.
            TempGetNextLine = ""
            Select Case TempLine
                Case ClassName & "[BufferSize]"
                    TempGetNextLine = TempLine
                Case ClassName & "[PortNo]"
                    TempGetNextLine = TempLine
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Sends the same list to each user by Name and skips only the user whose UID equals
    ''' TempExcludeUserID; an empty exclude sends to everyone.
    ''' </summary>
    Public Sub SendMonitorEvent(ByRef TempUserList As Collection, ByRef TempList As List(Of String), Optional ByRef TempExcludeUserID As String = "")
        Dim TempUser As UserClass

        If TempExcludeUserID = "" Then
            For Each TempUser In TempUserList
                SendList(TempUser.Name, TempList)
            Next
        Else
            For Each TempUser In TempUserList
                If TempUser.UID <> TempExcludeUserID Then
                    SendList(TempUser.Name, TempList)
                End If
            Next
        End If
    End Sub
    Public Sub SendMsgbox(ByVal TempClientName As String, ByVal TempMsg As String, Optional ByVal DisconnectAfterSend As Boolean = False, Optional ByVal Encrypt As Boolean = True)
        Dim TempList As New List(Of String)

        ' The "[User Message]" tag goes first, so the receiver decodes a two-part list.
        TempList.Add("[User Message]")
        TempList.Add(TempMsg)
        ' These send helpers call Broadcast and EncodeMessage on Prg.ChatServer rather than on Me;
        ' the client table they reach is the shared AllClients.
        Prg.ChatServer.Broadcast(Prg.ChatServer.EncodeMessage(TempList), TempClientName, DisconnectAfterSend, Encrypt)
    End Sub
    Public Sub SendMessage(ByVal TempClientName As String, ByVal TempMessage As String, Optional ByVal DisconnectAfterSend As Boolean = False, Optional ByVal Encrypt As Boolean = True)
        Dim TempList As New List(Of String)

        TempList.Add(TempMessage)
        Prg.ChatServer.Broadcast(Prg.ChatServer.EncodeMessage(TempList), TempClientName, DisconnectAfterSend, Encrypt)
    End Sub
    Public Sub SendValue(ByVal TempClientName As String, ByVal TempMessage As String, ByVal TempValue As String, Optional ByVal DisconnectAfterSend As Boolean = False, Optional ByVal Encrypt As Boolean = True)
        Dim TempList As New List(Of String)

        TempList.Add(TempMessage)
        TempList.Add(TempValue)
        Prg.ChatServer.Broadcast(Prg.ChatServer.EncodeMessage(TempList), TempClientName, DisconnectAfterSend, Encrypt)
    End Sub
    Public Sub SendList(ByVal TempClientName As String, ByRef TempList As List(Of String))
        Prg.ChatServer.Broadcast(Prg.ChatServer.EncodeMessage(TempList), TempClientName)
    End Sub
    Public Sub SendClass(ByVal TempClientName As String, ByVal TempMessage As String, ByVal TempValue As List(Of String))
        Dim TempTemp As String
        Dim TempList As New List(Of String)

        TempList.Add(TempMessage)
        For Each TempTemp In TempValue
            TempList.Add(TempTemp)
        Next
        Prg.ChatServer.Broadcast(Prg.ChatServer.EncodeMessage(TempList), TempClientName)
    End Sub
    ''' <summary>
    ''' Despite the name, sends only to entries whose nickname equals user, ignoring case. Each
    ''' frame is "!" &amp; payload length &amp; ":" &amp; i &amp; ":" &amp; payload, and i stays 0,
    ''' so an unencrypted "[2]Hi" goes out as "!5:0:[2]Hi".
    ''' </summary>
    Public Sub Broadcast(ByVal message As String, ByVal user As String, Optional ByVal DisconnectAfterSend As Boolean = False, Optional ByVal Encrypt As Boolean = True)
        Dim TempE, TempSendException As DictionaryEntry
        Dim DeadClient As String = ""
        Dim i As Integer = 0
        Dim CodeProtocole As String
        Dim CodeMessage As String
        Dim AFound As Boolean
        Dim ChatServer1 As ChatServerClass
        Dim TempTest As DictionaryEntry

        SyncLock (AllClients)
            Try
                AFound = False
                For Each TempTest In AllClients
                    TempE = TempTest
                    ChatServer1 = TempE.Value
                    If LCase(ChatServer1._clientNick) = LCase(user) Then
                        Dim SendText As String = message
                        ' The length prefix is taken after encryption, so it counts the encrypted
                        ' text that is actually sent.
                        If Encrypt = True Then SendText = General.Encrypt(Prg.FindUser(user, "").RandomKey, message)

                        CodeProtocole = Format(Len(SendText))
                        CodeMessage = "!" & CodeProtocole & ":" & Format(i) & ":" & SendText

                        ' A failed write is treated like a requested disconnect.
                        If ChatServer1.PrivateSendMessage(CodeMessage, DisconnectAfterSend) = False Then
                            DisconnectAfterSend = True
                        End If

                        ' Once DisconnectAfterSend is True it stays True for later matches, and
                        ' only the last matching entry is recorded in TempSendException and
                        ' DeadClient.
                        If DisconnectAfterSend = True Then
                            TempSendException = TempE
                            DeadClient = ChatServer1._clientIP
                        End If
                    End If
                Next

                ' Removal waits until after the loop, because removing from AllClients while For
                ' Each enumerates it would break the enumeration.
                If DisconnectAfterSend = True Then
                    Try
                        CType(TempSendException.Value, ChatServerClass).RemoveClient(DeadClient)
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

            End Try
        End SyncLock
    End Sub
    Public Sub ModifyNick(ByVal TempOldNick As String, ByVal TempNewNick As String)
        Dim i As Integer = 0
        Dim TempE As DictionaryEntry
        Dim TempTest As DictionaryEntry

        SyncLock (AllClients)
            For Each TempTest In AllClients
                TempE = TempTest
                ' Every entry with the old nickname is renamed, not just the first one.
                If LCase(CType(TempE.Value, ChatServerClass)._clientNick) = LCase(TempOldNick) Then CType(TempE.Value, ChatServerClass)._clientNick = TempNewNick
            Next
        End SyncLock
    End Sub
    ''' <summary>
    ''' Writes under the _client lock so frames from different threads don't interleave on the
    ''' stream. Returns False when the write throws, and also when the client is not connected,
    ''' because VB returns False from a Boolean function that reaches no Return.
    ''' </summary>
    Private Function PrivateSendMessage(ByVal message As String, Optional ByVal DisconnectAfterSend As Boolean = False) As Boolean
        If _client.Connected Then
            Try
                SyncLock _client
                    Dim networkStream As NetworkStream
                    Dim sendBytes As [Byte]()
                    networkStream = _client.GetStream()

                    sendBytes = General.StringToByteArray(message)

                    ' Send back a response.
                    networkStream.Write(sendBytes, 0, sendBytes.Length)
                    networkStream.Flush()
                End SyncLock
                Return True
            Catch e As Exception
                Return False
            End Try
        End If
    End Function
    Public Sub ReceiveMessage(ByVal ar As IAsyncResult)
        ' Takes AllClients before _client, the same order Broadcast uses before PrivateSendMessage
        ' locks _client.
        SyncLock (AllClients)
        SyncLock _client
            Dim Count As Integer
            Dim i As Integer
            Dim data_received() As Byte

            ' Returns the number of bytes received
            Try
                Count = _client.GetStream.EndRead(ar)
                ' EndRead returning 0 means the remote side closed the connection.
                If Count < 1 Then RemoveClient(_clientIP) : Exit Sub

                ' Copies the received bytes out of data before the next BeginRead reuses that
                ' array.
                ReDim data_received(Count - 1)
                For i = 0 To Count - 1
                    data_received(i) = data(i)
                Next

                SyncLock PendingLock
                    PendingBuffer &= General.ByteArrayToString(data_received)
                End SyncLock
                ' Parsing runs on its own thread, so this callback can re-arm the read straight
                ' away.
                ProcessBuffer()

                Try
                    ' Continue receiving data
                    _client.GetStream.BeginRead(data, 0, _client.ReceiveBufferSize, AddressOf ReceiveMessage, Nothing)
                Catch ex As Exception
                    RemoveClient(_clientIP)
                End Try
            Catch ex As Exception
                RemoveClient(_clientIP)
            End Try
        End SyncLock
        End SyncLock
    End Sub
    Public Sub ProcessBuffer()
        ' Each call starts a new thread, and these threads wait in turn on the shared
        ' ProcessingBuffer lock.
        Dim TempProcessThread As New System.Threading.Thread(AddressOf ProcessBufferThread)
        TempProcessThread.Start()
    End Sub
    ''' <summary>
    ''' Extracts complete frames from MessageBuffer and raises GotMessage for each one. An
    ''' incomplete trailing frame stays in MessageBuffer until more data arrives.
    ''' </summary>
    Private Sub ProcessBufferThread()
        Dim Recall As Boolean
        Dim RealMessageLength As Integer
        Dim Message As String
        Dim MessageLength As Integer
        Dim TempMessage As List(Of String)
        Dim TempLength3 As Integer
        Dim ThisMessageLength As Integer
        Dim TempIndexValue As Double
        SyncLock ProcessingBuffer
            SyncLock PendingLock
                MessageBuffer &= PendingBuffer
                PendingBuffer = ""
            End SyncLock
            Do
                Recall = False
                ' A buffer that does not start with "!" or has no ":" yet is discarded whole.
                If MessageBuffer.StartsWith("!") And MessageBuffer.Contains(":") Then
                    RealMessageLength = 0
                    MessageLength = 0
                    TempLength3 = 0

                    ' IndexOf is zero-based, so for "!5:0:..." it returns 2 and Mid(buffer, 2, 1)
                    ' takes "5", the payload length.
                    If Integer.TryParse(Mid(MessageBuffer, 2, MessageBuffer.IndexOf(":") - 1), RealMessageLength) = False OrElse RealMessageLength < 0 Then
                        MessageBuffer = ""
                        Exit Do
                    End If
                    ' The second field is read with Val into a Double, so an out-of-range value is
                    ' rejected before it is converted to Integer.
                    TempIndexValue = Val(General.GetStringSection(MessageBuffer, ":", 2))
                    If TempIndexValue < Integer.MinValue OrElse TempIndexValue > Integer.MaxValue Then
                        MessageBuffer = ""
                        Exit Do
                    End If
                    MessageLength = TempIndexValue

                    ' The header length is rebuilt from the text of both numbers. For "!5:0:[2]Hi"
                    ' the header is 5 characters, so with 10 buffered 10 - 5 >= 5 holds and the
                    ' payload "[2]Hi" is taken from position 6.
                    If Len(MessageBuffer) - Len("!" & Format(MessageLength) & ":" & Format(RealMessageLength) & ":") >= RealMessageLength Then
                        Message = Mid(MessageBuffer, Len("!" & Format(MessageLength) & ":" & Format(RealMessageLength) & ":") + 1, RealMessageLength)
                    Else
                        Message = ""
                    End If

                    ' If the payload is not fully buffered, Message is empty and this test fails
                    ' unless the length is 0, so the buffer is kept for the next call.
                    If Len(Message) >= RealMessageLength Then
                        Message = Left(Message, RealMessageLength)
                        ' Payloads are decrypted only once the connection has a nickname.
                        If _clientNick <> Nothing Then Message = General.Decrypt(Prg.FindUser(_clientNick, "").RandomKey, Message)

                        ThisMessageLength = 0
                        ' Characters consumed: the first two ':'-separated sections, the two
                        ' colons and the payload.
                        ThisMessageLength = Len(General.GetStringSection(MessageBuffer, ":", 1))
                        ThisMessageLength += Len(General.GetStringSection(MessageBuffer, ":", 2))
                        ThisMessageLength += 2 + RealMessageLength

                        TempMessage = New List(Of String)
                        TempMessage = DecodeMessage(Message)

                        If IsNothing(TempMessage) = False Then
                            RaiseEvent GotMessage(_clientNick, _clientIP, TempMessage, Me)
                        End If

                        If Len(MessageBuffer) - ThisMessageLength > 0 Then
                            MessageBuffer = Microsoft.VisualBasic.Right(MessageBuffer, Len(MessageBuffer) - ThisMessageLength)
                        Else
                            MessageBuffer = ""
                        End If

                        ' Drops any stray text before the next "!", and loops again only if
                        ' another frame header is present.
                        If MessageBuffer.Length > 0 Then
                            TempLength3 = MessageBuffer.IndexOf("!")
                        Else
                            TempLength3 = -1
                        End If

                        If TempLength3 > -1 Then
                            MessageBuffer = Microsoft.VisualBasic.Right(MessageBuffer, Len(MessageBuffer) - TempLength3)
                            If MessageBuffer.StartsWith("!") And MessageBuffer.Contains(":") Then
                                Recall = True
                            End If
                        Else
                            MessageBuffer = ""
                        End If
                    End If
                Else
                    MessageBuffer = ""
                End If
            Loop Until Recall = False
        End SyncLock
    End Sub
    ''' <summary>
    ''' The TcpClient is closed outside the table lock. RemovedClient is raised even when the key
    ''' was not in the table.
    ''' </summary>
    Public Sub RemoveClient(ByVal TempIP As String)
        Dim TempRemoved As ChatServerClass
        SyncLock (AllClients)
            TempRemoved = AllClients(TempIP)
            AllClients.Remove(TempIP)
        End SyncLock
        If Not TempRemoved Is Nothing AndAlso Not TempRemoved._client Is Nothing Then TempRemoved._client.Close()
        RaiseEvent RemovedClient(TempIP)
    End Sub
    ''' <summary>
    ''' Writes each part as "[length]text", so ["Hi","abc"] encodes to "[2]Hi[3]abc". The length
    ''' prefix lets parts contain brackets.
    ''' </summary>
    Public Function EncodeMessage(ByVal TempValues As List(Of String))
        Dim TempWhole As String = ""
        Dim TempPart As String

        For Each TempPart In TempValues
            TempWhole &= "[" & Format(Len(TempPart)) & "]" & TempPart
        Next

        Return TempWhole
    End Function
    ''' <summary>
    ''' Reverses EncodeMessage. For "[2]Hi[3]abc" the first "]" is at position 3 and the text after
    ''' "[" is "2", so Mid from 4 takes "Hi" and Right keeps the last 11-(3+2)=6 characters,
    ''' "[3]abc". Lengths are clamped to between 0 and what remains, and text with no "]" left is
    ''' dropped.
    ''' </summary>
    Public Function DecodeMessage(ByVal TempMessage As String) As List(Of String)
        Dim TempList As New List(Of String)
        Dim TempExtractValue As String
        Dim TempPartLength As Double
        While Len(TempMessage) > 0 And InStr(TempMessage, "]") > 0
            TempExtractValue = Microsoft.VisualBasic.Left(TempMessage, InStr(TempMessage, "]") - 1)
            TempExtractValue = Microsoft.VisualBasic.Right(TempExtractValue, Len(TempExtractValue) - InStr(TempExtractValue, "["))
            TempPartLength = Val(TempExtractValue)
            If TempPartLength < 0 Then TempPartLength = 0
            If TempPartLength > Len(TempMessage) - InStr(TempMessage, "]") Then TempPartLength = Len(TempMessage) - InStr(TempMessage, "]")
            Dim TempSearch As String = Microsoft.VisualBasic.Mid(TempMessage, InStr(TempMessage, "]") + 1, CInt(TempPartLength))
            TempList.Add(TempSearch)
            TempMessage = Microsoft.VisualBasic.Right(TempMessage, Len(TempMessage) - (InStr(TempMessage, "]") + CInt(TempPartLength)))
        End While

        Return TempList
    End Function
End Class
