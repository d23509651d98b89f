Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' VelsaTor (users DB, Pos1, Pos2) on a free loopback port and RenleTra started as the README does,
''' each under a HOME of its own whose registry holds its data folder. RenleTra's database is made
''' by InitialiseDatabase from the wizard's data, with settings that connect it as "DB"; its web
''' site's base address is the web stand-in's, started on another free port on Folder "site/".
''' </summary>
Public Class SessionFixture
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "RenleTraTests" & Guid.NewGuid.ToString("N")) & "/"
    Public ReadOnly Port As Integer
    Public ReadOnly WebPort As Integer
    Private Server As Process
    Private WebSite As Process
    Private Database As Process

    Public Sub New()
        Port = FreePort()
        WebPort = FreePort()

        'VelsaTor: settings and users as its Resources hold them.
        Dim TempServerData As String = Folder & "server/data/"
        Directory.CreateDirectory(TempServerData)
        SetDataPath(Folder & "server/", "velsator", TempServerData)
        File.WriteAllText(TempServerData & "IO Server Data.txt", File.ReadAllText(ServerFolder() & "Resources/IO Server Data.txt").Replace(" 5001", " " & Port))
        Dim TempUsers As String = "[v1]" & vbLf & "[UserCreatedCount]" & vbLf & "3" & vbLf
        For Each TempName As String In {"DB", "Pos1", "Pos2"}
            TempUsers &= "[User Start]" & vbLf & "[UserClass][UID]" & vbLf & "User" & TempName & vbLf & "[UserClass][Name]" & vbLf & TempName & vbLf &
                "[UserClass][Password]" & vbLf & LCase(TempName) & vbLf & "[User End]" & vbLf
        Next
        File.WriteAllText(TempServerData & "Users.txt", TempUsers)
        Server = Start(Folder & "server/", ServerFolder() & "VelsaTor.exe")

        'RenleTra:
        Directory.CreateDirectory(Folder & "db/data")
        SetDataPath(Folder & "db/", "renletra", Folder & "db/data/")
        DatabaseHost.Create().InitialiseDatabase(Folder & "db/data/", Folder & "db/web\", "Test Shop", Port, "127.0.0.1:" & WebPort & "/")
        File.WriteAllText(Folder & "db/data/PHPFileAccessPwd.txt", "webpwd")
        WebSite = Start(Folder, DatabaseHost.ExeFolder() & "../../../../stubs/WebSite/bin/Debug/WebSite.exe", " " & WebPort & " """ & Folder & "site"" webpwd")
        StartDatabase()
    End Sub

    Private Shared Function FreePort() As Integer
        Dim TempListener As New TcpListener(IPAddress.Loopback, 0)
        TempListener.Start()
        FreePort = CType(TempListener.LocalEndpoint, IPEndPoint).Port
        TempListener.Stop()
    End Function

    Public Shared Sub SetDataPath(ByVal TempHome As String, ByVal TempProgram As String, ByVal TempDataPath As String)
        Dim TempKey As String = TempHome & ".mono/registry/CurrentUser/software/peltavo/" & TempProgram & "/"
        Directory.CreateDirectory(TempKey)
        File.WriteAllText(TempKey & "values.xml", "<values><value name=""DataPath"" type=""string"">" & TempDataPath & "</value></values>")
    End Sub

    ''' <summary>
    ''' VelsaTor runs from its own build folder, beside its own Resources.
    ''' </summary>
    Private Shared Function ServerFolder() As String
        Return DatabaseHost.ExeFolder() & "../../../../004_VelsaTor/src/bin/Debug/"
    End Function

    Private Shared Function Start(ByVal TempHome As String, ByVal TempExe As String, Optional ByVal TempArguments As String = "") As Process
        Dim TempInfo As New ProcessStartInfo("mono", """" & TempExe & """" & TempArguments) With {.UseShellExecute = False, .WorkingDirectory = TempHome}
        TempInfo.EnvironmentVariables("HOME") = TempHome
        TempInfo.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(TempInfo)
    End Function

    ''' <summary>
    ''' RenleTra's start: opens the database and connects to VelsaTor (AutoConnect).
    ''' </summary>
    Public Sub StartDatabase()
        Database = Start(Folder & "db/", DatabaseHost.ProgramFolder() & "RenleTra.exe")
    End Sub

    Public Sub StopDatabase()
        If Not Database.HasExited Then Database.Kill()
        Database.WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopDatabase()
        For Each TempProcess As Process In {Server, WebSite}
            If Not TempProcess.HasExited Then TempProcess.Kill()
            TempProcess.WaitForExit()
        Next
        Directory.Delete(Folder, True)
    End Sub
End Class
