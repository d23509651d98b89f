Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports VelsaTor

''' <summary>
''' Starts VelsaTor.exe as the README does, under Mono, on a free loopback port. Its data folder
''' (in the registry it reads, under a HOME of its own) holds the settings file and Users.txt as
''' the server's own ProgramClass writes them.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    ''' <summary>
    ''' Folder has no trailing separator, so every path built from it adds "/".
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "VelsaTorTests" & Guid.NewGuid.ToString("N"))
    Public ReadOnly DataPath As String = Folder & "/data/"
    Public ReadOnly Port As Integer
    Private ReadOnly Server As Process

    Public Sub New()
        ' Port 0 makes the system pick a free loopback port; the listener is stopped at once so
        ' that the server can bind to it.
        Dim TempListener As New TcpListener(IPAddress.Loopback, 0)
        TempListener.Start()
        Port = CType(TempListener.LocalEndpoint, IPEndPoint).Port
        TempListener.Stop()

        Directory.CreateDirectory(DataPath)
        ' The server reads its DataPath from this values.xml, which Mono's registry keeps under
        ' HOME.
        Dim TempKey As String = Folder & "/.mono/registry/CurrentUser/software/peltavo/velsator/"
        Directory.CreateDirectory(TempKey)
        File.WriteAllText(TempKey & "values.xml", "<values><value name=""DataPath"" type=""string"">" & DataPath & "</value></values>")

        ' ProgramClass writes the settings file and Users.txt itself, with the chosen port.
        Dim TempProgram As New ProgramClass
        TempProgram.Settings.DataPath = DataPath
        TempProgram.Settings.SettingsDataFile = "IO Server Data.txt"
        TempProgram.ChatServer.PortNo = Port
        TempProgram.Settings.Save(TempProgram.SettingObjects, "")
        ' Admin and Boss are added with True; the other users are added without it. Every password
        ' is the lowercased name.
        TempProgram.AddUser("Admin", "admin", True)
        TempProgram.AddUser("Boss", "boss", True)
        For Each TempName As String In {"DB", "Pos1", "Pos2", "Clerk", "Till"}
            TempProgram.AddUser(TempName, LCase(TempName))
        Next
        TempProgram.SaveUsers(DataPath & UserClass.ClassFile)

        Dim TempInfo As New ProcessStartInfo("mono", """" & ExeFolder() & "VelsaTor.exe""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        TempInfo.EnvironmentVariables("HOME") = Folder
        TempInfo.EnvironmentVariables("MONO_IOMAP") = "all"
        Server = Process.Start(TempInfo)
        ' Output and errors are redirected and read asynchronously, so that full pipe buffers
        ' cannot block the server.
        Server.BeginOutputReadLine()
        Server.BeginErrorReadLine()

        'Wait for the listener:
        Dim TempStopwatch As Stopwatch = Stopwatch.StartNew
        ' Connections are tried every 200 ms until one is accepted; after 30 s the last
        ' SocketException is rethrown.
        Do
            Try
                Using TempClient As New TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As SocketException
                If TempStopwatch.ElapsedMilliseconds > 30000 Then Throw
                Threading.Thread.Sleep(200)
            End Try
        Loop
    End Sub

    Public Shared Function ExeFolder() As String
        ' CodeBase is a URI, so it is turned into a local path to find the test assembly's folder,
        ' where VelsaTor.exe is expected.
        Return Path.GetDirectoryName(New Uri(GetType(ServerFixture).Assembly.CodeBase).LocalPath) & "/"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Server.HasExited Then Server.Kill()
        ' The process must have exited before its folder is deleted.
        Server.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class
