Imports System.Collections.Concurrent
Imports Xunit
Imports DBClasses

''' <summary>
''' A point of sale as CalleRex talks to RenleTra: ClientClass logged in to VelsaTor. ClientClass's
''' events are Shared, so the messages of all clients go to one queue; the tests connect one client
''' at a time and ask one thing at a time.
''' </summary>
Public Class PosClient
    Implements IDisposable

    Public Shared ReadOnly General As New ClientServerGeneralClass
    Private Shared ReadOnly Messages As New BlockingCollection(Of List(Of String))
    Private Shared Connecting As PosClient
    Public ReadOnly Client As New ClientClass
    Private ReadOnly Password As String

    Shared Sub New()
        AddHandler ClientClass.GotMessage, AddressOf GotMessage
    End Sub

    Private Shared Sub GotMessage(ByVal TempList As List(Of String))
        If TempList(0) = "[Connected]" Then
            Connecting.Client.RandomKey = General.Decrypt(Connecting.Password, TempList(1))
            Connecting.Client.LoggedIn = True
        End If
        Messages.Add(TempList)
    End Sub

    ''' <summary>
    ''' Logs in to VelsaTor as TempName and asks for the database connection, as CalleRex does after
    ''' [SetUID]. TempMonitor subscribes to RenleTra's [DBObjectModified] events.
    ''' </summary>
    Public Sub New(ByVal TempPort As Integer, ByVal TempName As String, Optional ByVal TempMonitor As Boolean = False)
        Password = LCase(TempName)
        Client.PortNo = TempPort
        Connecting = Me
        Dim TempReason As String = ""
        Assert.True(Client.Connect(TempName, General.Encrypt(Password, Password), TempReason), TempReason)
        WaitFor("[SetUID]")
        If TempMonitor Then Client.SendValue("[Monitor]", "[DBObjectModified]")
        ' Asked again until RenleTra, still starting, is there to answer.
        Dim TempLimit As Date = Now.AddSeconds(60)
        Do
            Client.SendMessage("[RequestDBConnection]")
        Loop Until WaitFor(3, "[RequestSalesRepPassword]") IsNot Nothing OrElse Now > TempLimit
    End Sub

    ''' <summary>
    ''' The next message that starts with the given items; others are skipped. Fails after 60 s.
    ''' </summary>
    Public Shared Function WaitFor(ParamArray TempStart() As String) As List(Of String)
        Dim TempList As List(Of String) = WaitFor(60, TempStart)
        Assert.True(TempList IsNot Nothing, "No message " & String.Join(" ", TempStart))
        Return TempList
    End Function

    Public Shared Function WaitFor(ByVal TempSeconds As Integer, ParamArray TempStart() As String) As List(Of String)
        Dim TempList As List(Of String) = Nothing
        Dim TempLimit As Date = Now.AddSeconds(TempSeconds)
        Do
            If Not Messages.TryTake(TempList, 500) Then
                If Now > TempLimit Then Return Nothing
                Continue Do
            End If
            If TempList.Count >= TempStart.Length AndAlso TempList.Take(TempStart.Length).SequenceEqual(TempStart) Then Return TempList
        Loop
    End Function

    ''' <summary>
    ''' A [DBRequest] as CalleRex's RequestClass sends it, and the [DBData] answer's value.
    ''' </summary>
    Public Function Request(ByVal TempCommand As String, ByVal TempParameter As String, ByVal TempAnswer As String) As String
        Client.SendList(New List(Of String)({"[DBRequest]", TempCommand, TempParameter}))
        Return WaitFor("[DBData]", TempAnswer)(2)
    End Function

    Public Function RequestData(ByVal ParamArray TempParameters() As String) As Object
        Return General.DeSerialize(Request("[Data]", General.EncodeMessage(New List(Of String)(TempParameters)), TempParameters(0)), True)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Client.Disconnect()
        Threading.Thread.Sleep(500)
    End Sub
End Class
