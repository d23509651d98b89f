' Wraps one TCP connection to a server. Connect opens it and starts an asynchronous read loop,
' SendMessage writes text to the stream, and Disconnect closes it. Incoming bytes land in the
' reused Data buffer; ReceiveMessage copies each chunk out, converts it with
' General.ByteArrayToString, raises GotMessage and then starts the next read. Both events are
' Shared, so handlers hear every instance's messages and disconnects without learning which client
' raised them. SendMessage does nothing until Connect has succeeded, since Connected stays false
' while no client exists.
Imports System.Net.Sockets

Public Class GeneralClientClass
    Public Shared ClassName As String = "[GeneralClientClass]"
    Public UID As String
    Public Name As String
    Public Password As String
    Public ServerIP As String = "127.0.0.1"
    Public Key As String
    Public PortNo As Integer = 5001
    Public BufferSize As Integer = 10000
    Public DirectConnect As Boolean = True 'DirectConnect to this computer.
    Public ConnectIPAddress As String
    Public ConnectWebAddress As String
    Public AutoConnect As Boolean = False
    Public RunFullScreen As Boolean = False

    Private TCPClient As TcpClient
    ''' <summary>
    ''' Receive buffer reused by every read; Connect sizes it from the receive buffer size the
    ''' socket reports back.
    ''' </summary>
    Private Data() As Byte

    Public Shared Event GotMessage(ByVal TempMessage As String)
    Public Shared Event Disconnected()

    Public ReadOnly Property Connected() As Boolean
        Get
            Return Not IsNothing(TCPClient) AndAlso TCPClient.Connected
        End Get
    End Property

    Public Function Connect(ByVal TempAddress As String, ByVal TempPort As Integer) As Boolean
        Dim ReturnValue As Boolean
        Dim TempException As Exception

        TCPClient = New TcpClient
        Try
            TCPClient.Connect(TempAddress, TempPort)
            TCPClient.ReceiveBufferSize = BufferSize

            ' The upper bound is size minus one, so with the default 10000 the buffer holds
            ' indexes 0 through 9999, exactly the count BeginRead may fill.
            ReDim Data(TCPClient.ReceiveBufferSize - 1)
            TCPClient.GetStream.BeginRead(Data, 0, TCPClient.ReceiveBufferSize, AddressOf ReceiveMessage, Nothing)

            ReturnValue = True
        Catch ex As Exception
            ' Any failure while connecting or starting the first read makes Connect return False;
            ' the exception is not passed on.
            TempException = ex
            ReturnValue = False
        End Try
        Return ReturnValue
    End Function

    Public Sub SendMessage(ByVal TempMessage As String)
        SendMessagePrivate(TempMessage)
    End Sub

    Private Sub SendMessagePrivate(ByRef message As String, Optional ByVal TempEncrypt As Boolean = True, Optional ByVal TempMessageIDNo As Integer = 0)
        Dim TempData() As Byte

        Dim TempException As Exception
        If Me.Connected Then
            Try
                ' Locking the stream stops concurrent senders from interleaving their bytes within
                ' one write.
                SyncLock Me.TCPClient.GetStream
                    If TCPClient.Connected Then
                        With TCPClient.GetStream
                            TempData = General.StringToByteArray(message)
                            .Write(TempData, 0, TempData.Length)
                            .Flush()
                        End With
                    End If
                End SyncLock
            Catch ex As Exception
                TempException = ex
            End Try
        End If
    End Sub

    Public Sub ReceiveMessage(ByVal ar As IAsyncResult)
        Dim bytesRead As Integer
        Dim ReceivedBytes() As Byte
        SyncLock TCPClient
            If TCPClient.Connected Then
                Try
                    bytesRead = 0
                    ' If EndRead throws, the connection counts as lost; -1 keeps it out of both
                    ' branches below, so Disconnected is raised only once.
                    bytesRead = Me.TCPClient.GetStream.EndRead(ar)
                Catch ex As Exception
                    bytesRead = -1
                    RaiseEvent Disconnected()
                End Try
                If bytesRead >= 1 Then
                    ' The chunk is copied out because the next BeginRead overwrites Data. Each
                    ' GotMessage carries exactly one read's bytes, so message boundaries follow
                    ' how TCP delivered the data.
                    ReDim ReceivedBytes(bytesRead - 1)
                    Dim Index As Integer
                    For Index = 0 To bytesRead - 1
                        ReceivedBytes(Index) = Data(Index)
                    Next
                    RaiseEvent GotMessage(General.ByteArrayToString(ReceivedBytes))
                ElseIf bytesRead = 0 Then
                    ' Zero bytes means the remote side closed the stream.
                    RaiseEvent Disconnected()
                End If

                ' Re-arms the read only after data was read and while still connected, which ends the loop otherwise.
                If bytesRead >= 1 AndAlso Connected Then
                    Try
                        TCPClient.GetStream().BeginRead(Data, 0, TCPClient.ReceiveBufferSize, AddressOf ReceiveMessage, Nothing)
                    Catch ex As Exception
                        RaiseEvent Disconnected()
                    End Try
                End If
            End If
        End SyncLock
    End Sub

    Public Sub Disconnect()
        If Not IsNothing(TCPClient) Then
            Try
                ' Errors while closing are ignored, and Disconnect raises no event itself.
                If TCPClient.Connected Then TCPClient.GetStream.Close()
                TCPClient.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
