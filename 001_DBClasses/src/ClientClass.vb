Imports System.Net.Sockets

''' <summary>
''' The client side of VelsaTor's protocol. A frame is "!" &amp; Len(payload) &amp; ":0:" &amp; payload, and
''' the payload is a list with each item written "[" &amp; Len(item) &amp; "]" &amp; item. Connect sends
''' [Login], name and the encrypted password in clear. The server answers [Connected] with the
''' session key encrypted with the password: the handler of GotMessage decrypts it into RandomKey
''' and sets LoggedIn, and from then on every payload is encrypted both ways with RandomKey.
''' Strings become bytes through code page 1252.
''' </summary>
Public Class ClientClass
    Public Shared ClassName As String = "[ClientClass]"
    Public UID As String = ""
    Public Name As String = ""
    Public Password As String = ""
    Public ServerIP As String = "127.0.0.1"
    Public PortNo As Integer = 5001
    Public BufferSize As Integer = 10000
    Public DirectConnect As Boolean = True 'DirectConnect to ServerIP, else get the address from ConnectWebAddress.
    Public ConnectWebAddress As String = ""
    Public AutoConnect As Boolean = False
    Public RunFullScreen As Boolean = False

    'Connection:
    Public LoggedIn As Boolean = False
    Public ConnectionName As String = ""
    Public ConnectionPassword As String = ""
    Public RandomKey As String = ""

    Private TCPClient As TcpClient = Nothing
    Private Data() As Byte
    Private MessageBuffer As String = ""
    Private SendLock As New Object

    ''' <summary>
    ''' The events are Shared, so a handler declared on any instance hears the instance that
    ''' connects. They are raised on the reading thread, one message at a time.
    ''' </summary>
    Public Shared Event GotMessage(ByVal TempList As List(Of String))
    Public Shared Event Disconnected()

#Region "Connection"
    ''' <summary>
    ''' Connects to ServerIP:PortNo and sends the login. True once the login is sent; the answer
    ''' comes through GotMessage. On failure TempReason holds the error.
    ''' </summary>
    Public Function Connect(ByVal TempName As String, ByVal TempEncryptedPassword As String, ByRef TempReason As String) As Boolean
        Dim TempList As New List(Of String)

        Disconnect()
        LoggedIn = False
        RandomKey = ""
        MessageBuffer = ""
        Try
            TCPClient = New TcpClient
            TCPClient.Connect(ServerIP, PortNo)
            TCPClient.ReceiveBufferSize = BufferSize
            ReDim Data(TCPClient.ReceiveBufferSize - 1)
            TCPClient.GetStream.BeginRead(Data, 0, Data.Length, AddressOf ReceiveMessage, TCPClient)

            TempList.Add("[Login]")
            TempList.Add(TempName)
            TempList.Add(TempEncryptedPassword)
            SendList(TempList)
            Return True
        Catch ex As Exception
            TempReason = ex.Message
            Disconnect()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes the connection. Closing it here raises no Disconnected event.
    ''' </summary>
    Public Sub Disconnect()
        Dim TempClient As TcpClient = TCPClient

        TCPClient = Nothing
        If Not IsNothing(TempClient) Then
            Try
                TempClient.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ReceiveMessage(ByVal ar As IAsyncResult)
        Dim TempClient As TcpClient = ar.AsyncState
        Dim TempCount As Integer = 0
        Dim TempBytes() As Byte

        If Not TempClient Is TCPClient Then Exit Sub 'Closed by Disconnect.
        Try
            TempCount = TempClient.GetStream.EndRead(ar)
        Catch ex As Exception
            TempCount = 0
        End Try
        If TempCount > 0 Then
            ReDim TempBytes(TempCount - 1)
            Array.Copy(Data, TempBytes, TempCount)
            MessageBuffer &= General.ByteArrayToString(TempBytes)
            ProcessBuffer()
            Try
                If TempClient Is TCPClient Then TempClient.GetStream.BeginRead(Data, 0, Data.Length, AddressOf ReceiveMessage, TempClient)
            Catch ex As Exception
                TempCount = 0
            End Try
        End If

        'Connection lost:
        If TempCount = 0 And TempClient Is TCPClient Then
            Disconnect()
            RaiseEvent Disconnected()
        End If
    End Sub

    ''' <summary>
    ''' Raises GotMessage for each whole frame in the buffer; a partial frame waits for the next
    ''' read. RandomKey is read per frame, so the frame after [Connected] is already decrypted.
    ''' </summary>
    Private Sub ProcessBuffer()
        Dim TempFirst As Integer
        Dim TempSecond As Integer
        Dim TempLength As Integer
        Dim TempMessage As String
        Dim TempList As List(Of String)

        Do While MessageBuffer.StartsWith("!")
            TempFirst = MessageBuffer.IndexOf(":")
            If TempFirst < 0 Then Exit Do
            TempSecond = MessageBuffer.IndexOf(":", TempFirst + 1)
            If TempSecond < 0 Then Exit Do
            If Not Integer.TryParse(MessageBuffer.Substring(1, TempFirst - 1), TempLength) OrElse TempLength < 0 Then
                MessageBuffer = ""
                Exit Do
            End If
            If MessageBuffer.Length - TempSecond - 1 < TempLength Then Exit Do

            TempMessage = MessageBuffer.Substring(TempSecond + 1, TempLength)
            MessageBuffer = MessageBuffer.Substring(TempSecond + 1 + TempLength)
            If LoggedIn Then TempMessage = General.Decrypt(RandomKey, TempMessage)

            TempList = General.DecodeMessage(TempMessage)
            If TempList.Count > 0 Then RaiseEvent GotMessage(TempList)
        Loop
        If Not MessageBuffer.StartsWith("!") Then MessageBuffer = ""
    End Sub
#End Region

#Region "Send"
    Public Sub SendList(ByVal TempList As List(Of String))
        Dim TempMessage As String
        Dim TempData() As Byte
        Dim TempClient As TcpClient = TCPClient

        If IsNothing(TempClient) Then Exit Sub
        TempMessage = General.EncodeMessage(TempList)
        If LoggedIn Then TempMessage = General.Encrypt(RandomKey, TempMessage)
        TempData = General.StringToByteArray("!" & Len(TempMessage) & ":0:" & TempMessage)
        Try
            SyncLock SendLock
                TempClient.GetStream.Write(TempData, 0, TempData.Length)
                TempClient.GetStream.Flush()
            End SyncLock
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The ...To forms put the receiving user's name first; the server strips it and forwards the
    ''' rest to that user.
    ''' </summary>
    Public Sub SendListTo(ByVal TempUser As String, ByVal TempList As List(Of String))
        Dim TempNewList As New List(Of String)

        TempNewList.Add(TempUser)
        TempNewList.AddRange(TempList)
        SendList(TempNewList)
    End Sub

    Public Sub SendMessage(ByVal TempMessage As String)
        SendList(New List(Of String)(New String() {TempMessage}))
    End Sub

    Public Sub SendMessageTo(ByVal TempUser As String, ByVal TempMessage As String)
        SendList(New List(Of String)(New String() {TempUser, TempMessage}))
    End Sub

    Public Sub SendValue(ByVal TempMessage As String, ByVal TempValue As String)
        SendList(New List(Of String)(New String() {TempMessage, TempValue}))
    End Sub

    Public Sub SendValueTo(ByVal TempUser As String, ByVal TempMessage As String, ByVal TempValue As String)
        SendList(New List(Of String)(New String() {TempUser, TempMessage, TempValue}))
    End Sub

    Public Sub SendValueWithParameter(ByVal TempMessage As String, ByVal TempParameter As String, ByVal TempValue As String)
        SendList(New List(Of String)(New String() {TempMessage, TempParameter, TempValue}))
    End Sub

    Public Sub SendValueWithParameterTo(ByVal TempUser As String, ByVal TempMessage As String, ByVal TempParameter As String, ByVal TempValue As String)
        SendList(New List(Of String)(New String() {TempUser, TempMessage, TempParameter, TempValue}))
    End Sub
#End Region

#Region "Settings"
    Public Sub CopyTo(ByVal TempClient As ClientClass)
        TempClient.Name = Name
        TempClient.Password = Password
        TempClient.ServerIP = ServerIP
        TempClient.PortNo = PortNo
        TempClient.BufferSize = BufferSize
        TempClient.DirectConnect = DirectConnect
        TempClient.ConnectWebAddress = ConnectWebAddress
        TempClient.AutoConnect = AutoConnect
        TempClient.RunFullScreen = RunFullScreen
    End Sub

    Public Function IsDifferent(ByVal TempClient As ClientClass) As Boolean
        Dim TempReturn As Boolean = False

        If Name <> TempClient.Name Then TempReturn = True
        If Password <> TempClient.Password Then TempReturn = True
        If ServerIP <> TempClient.ServerIP Then TempReturn = True
        If PortNo <> TempClient.PortNo Then TempReturn = True
        If BufferSize <> TempClient.BufferSize Then TempReturn = True
        If DirectConnect <> TempClient.DirectConnect Then TempReturn = True
        If ConnectWebAddress <> TempClient.ConnectWebAddress Then TempReturn = True
        If AutoConnect <> TempClient.AutoConnect Then TempReturn = True
        If RunFullScreen <> TempClient.RunFullScreen Then TempReturn = True

        Return TempReturn
    End Function

    ''' <summary>
    ''' Tag line, then value line, like the programs' other settings objects.
    ''' </summary>
    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String))
        TempCodes.Add(ClassName & "[Name]") : TempValues.Add(Name)
        TempCodes.Add(ClassName & "[Password]") : TempValues.Add(Password)
        TempCodes.Add(ClassName & "[ServerIP]") : TempValues.Add(ServerIP)
        TempCodes.Add(ClassName & "[PortNo]") : TempValues.Add(PortNo.ToString)
        TempCodes.Add(ClassName & "[BufferSize]") : TempValues.Add(BufferSize.ToString)
        TempCodes.Add(ClassName & "[DirectConnect]") : TempValues.Add(DirectConnect.ToString)
        TempCodes.Add(ClassName & "[ConnectWebAddress]") : TempValues.Add(ConnectWebAddress)
        TempCodes.Add(ClassName & "[AutoConnect]") : TempValues.Add(AutoConnect.ToString)
        TempCodes.Add(ClassName & "[RunFullScreen]") : TempValues.Add(RunFullScreen.ToString)
    End Sub

    Public Sub SetSettings(ByVal TempList As List(Of String))
        Dim TempLine As String
        Dim TempLastProperty As String = ""

        For Each TempLine In TempList
            Select Case TempLastProperty
                Case ClassName & "[Name]" : Name = TempLine
                Case ClassName & "[Password]" : Password = TempLine
                Case ClassName & "[ServerIP]" : ServerIP = TempLine
                Case ClassName & "[PortNo]" : PortNo = Val(TempLine)
                Case ClassName & "[BufferSize]" : BufferSize = Val(TempLine)
                Case ClassName & "[DirectConnect]" : DirectConnect = CBool(TempLine)
                Case ClassName & "[ConnectWebAddress]" : ConnectWebAddress = TempLine
                Case ClassName & "[AutoConnect]" : AutoConnect = CBool(TempLine)
                Case ClassName & "[RunFullScreen]" : RunFullScreen = CBool(TempLine)
            End Select

            TempLastProperty = ""
            If TempLine.StartsWith(ClassName & "[") Then TempLastProperty = TempLine
        Next
    End Sub
#End Region
End Class
