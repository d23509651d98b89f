' Builds a TCP listener on the chat server's port when the module loads, and Main starts it.
Imports System.Net
Imports System.Net.Sockets

Module ModServer

    Public ClientCount As Integer

    Public localAdd As IPAddress = IPAddress.Parse("0")
    Public listener As New TcpListener(localAdd, Prg.ChatServer.PortNo)

    Public Sub Main()
        listener.Start()
    End Sub

End Module
