' Stand-in for the shop's web server scripts. The shop's web host can't be had here, so this small
' local HTTP server does the work of the scripts of 002_RenleTra/src/Resources/PHP on the files of a
' folder (the web site's root):
'   PHPFileAccess.php  RenleTra's PHPFileAccessClass: download a file, mark an order of
'                      TempFiles/SoldItems.txt processed or unprocessed, remove it, synchronize.
'   RemoteAddress.php  ?password=&port= records the caller's address with the port (VelsaTor), a
'                      plain GET answers "ip:port" (General.GetRemoteAddress).
' Usage: mono WebSite.exe <port> <folder> <password>   (listens on http://127.0.0.1:<port>/)
Imports System.IO
Imports System.Net
Imports System.Collections.Specialized

Public Module WebSite

#Region "Variables"
    Private Folder As String = ""
    Private Password As String = ""
    Private ReadOnly Latin1 As Text.Encoding = Text.Encoding.GetEncoding("ISO-8859-1")
    Private ReadOnly SynchronizeKeys As String() = {"Directories to add", "Files to add", "Files to modify", "Files to remove", "Directories to remove", "Local WebStats directories to add", "Local WebStats files to add", "Local WebStats files to modify"}
#End Region

#Region "Server"
    Public Sub Main(ByVal TempArgs As String())
        If TempArgs.Length < 3 Then
            Console.WriteLine("Usage: WebSite.exe <port> <folder> <password>")
            Exit Sub
        End If
        Serve(CInt(TempArgs(0)), TempArgs(1), TempArgs(2))
    End Sub

    ''' <summary>
    ''' Answers the requests one at a time, so the scripts' file work never overlaps.
    ''' </summary>
    Public Sub Serve(ByVal TempPort As Integer, ByVal TempFolder As String, ByVal TempPassword As String)
        Dim TempListener As New HttpListener
        Dim TempContext As HttpListenerContext

        Folder = Path.GetFullPath(TempFolder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Password = TempPassword
        Directory.CreateDirectory(Folder)
        TempListener.Prefixes.Add("http://127.0.0.1:" & TempPort & "/")
        TempListener.Start()
        Console.WriteLine("Web site stand-in: http://127.0.0.1:" & TempPort & "/ on " & Folder)

        Do
            TempContext = TempListener.GetContext()
            Try
                Select Case True
                    Case TempContext.Request.Url.AbsolutePath.ToLower.EndsWith("/phpfileaccess.php")
                        FileAccess(TempContext)
                    Case TempContext.Request.Url.AbsolutePath.ToLower.EndsWith("/remoteaddress.php")
                        RemoteAddress(TempContext)
                    Case Else
                        Answer(TempContext, 404, "Not found.")
                End Select
            Catch ex As Exception
                Answer(TempContext, 500, ex.Message)
            End Try
        Loop
    End Sub

    Private Sub Answer(ByRef TempContext As HttpListenerContext, ByVal TempStatus As Integer, ByVal TempText As String)
        Answer(TempContext, TempStatus, Text.Encoding.UTF8.GetBytes(TempText))
    End Sub

    Private Sub Answer(ByRef TempContext As HttpListenerContext, ByVal TempStatus As Integer, ByVal TempData As Byte())
        TempContext.Response.StatusCode = TempStatus
        TempContext.Response.ContentType = "text/html; charset=utf-8"
        TempContext.Response.ContentLength64 = TempData.Length
        TempContext.Response.OutputStream.Write(TempData, 0, TempData.Length)
        TempContext.Response.Close()
    End Sub
#End Region

#Region "RemoteAddress.php"
    Private Sub RemoteAddress(ByRef TempContext As HttpListenerContext)
        Dim TempFileName As String = Folder & "TempFiles" & Path.DirectorySeparatorChar & "RemoteAddress.txt"
        Dim TempQuery As NameValueCollection = TempContext.Request.QueryString
        Dim TempAddress As String

        If IsNothing(TempQuery("port")) Then
            If File.Exists(TempFileName) Then
                Answer(TempContext, 200, File.ReadAllText(TempFileName))
            Else
                Answer(TempContext, 404, "No address recorded.")
            End If
        ElseIf TempQuery("password") <> Password Then
            Answer(TempContext, 403, "Wrong password.")
        Else
            TempAddress = TempContext.Request.RemoteEndPoint.Address.ToString
            Directory.CreateDirectory(Path.GetDirectoryName(TempFileName))
            File.WriteAllText(TempFileName, TempAddress & ":" & Val(TempQuery("port")))
            Answer(TempContext, 200, TempAddress)
        End If
    End Sub
#End Region

#Region "PHPFileAccess.php"
    Private Sub FileAccess(ByRef TempContext As HttpListenerContext)
        Dim TempValues As NameValueCollection
        Dim TempFileName As String

        Using TempReader As New StreamReader(TempContext.Request.InputStream)
            TempValues = Web.HttpUtility.ParseQueryString(TempReader.ReadToEnd)
        End Using
        If TempValues("Password") <> Password Then
            Answer(TempContext, 403, "Wrong password.")
            Exit Sub
        End If

        TempFileName = Folder & TempValues("FileName")
        Select Case TempValues("Command")
            Case "DownloadFile"
                If File.Exists(TempFileName) Then
                    Answer(TempContext, 200, File.ReadAllBytes(TempFileName))
                Else
                    Answer(TempContext, 404, "File not found: " & TempValues("FileName"))
                End If
            Case "MarkOrderAsProcessed", "MarkOrderAsUnProcessed", "RemoveWebOrder"
                Answer(TempContext, 200, ChangeOrder(TempValues("Command"), TempValues("OrderNumber")))
            Case "SynchronizePreview"
                Answer(TempContext, 200, SynchronizePreview(TempValues))
            Case "UploadFile"
                File.WriteAllBytes(TempFileName, Convert.FromBase64String(TempValues("Data")))
                Answer(TempContext, 200, "OK")
            Case "RemoveFile"
                File.Delete(TempFileName)
                Answer(TempContext, 200, "OK")
            Case "CreateDirectory"
                Directory.CreateDirectory(TempFileName)
                Answer(TempContext, 200, "OK")
            Case "RemoveDirectory"
                Directory.Delete(TempFileName)
                Answer(TempContext, 200, "OK")
            Case Else
                Answer(TempContext, 400, "Unknown command: " & TempValues("Command"))
        End Select
    End Sub

    ''' <summary>
    ''' The order page writes each order as tag and value lines, "[OrderNo]", number, ... up to
    ''' "[EndOrder]"; an order marked processed holds "[Processed]" right after its number.
    ''' </summary>
    Private Function ChangeOrder(ByVal TempCommand As String, ByVal TempOrderNumber As String) As String
        Dim TempFileName As String = Folder & "TempFiles" & Path.DirectorySeparatorChar & "SoldItems.txt"
        Dim TempText As String = ""
        Dim TempNewLine As String
        Dim TempLines As List(Of String)
        Dim TempStart As Integer = -1
        Dim TempEnd As Integer
        Dim k As Integer

        If File.Exists(TempFileName) Then TempText = File.ReadAllText(TempFileName, Latin1)
        TempNewLine = If(TempText.Contains(vbCrLf), vbCrLf, vbLf)
        TempLines = New List(Of String)(TempText.Replace(vbCr, "").Split(vbLf))

        For k = 0 To TempLines.Count - 2
            If TempLines(k) = "[OrderNo]" And TempLines(k + 1) = TempOrderNumber Then
                TempStart = k
                Exit For
            End If
        Next
        If TempStart = -1 Then Return "Order not found: " & TempOrderNumber

        Select Case TempCommand
            Case "MarkOrderAsProcessed"
                If TempLines(TempStart + 2) <> "[Processed]" Then TempLines.Insert(TempStart + 2, "[Processed]")
            Case "MarkOrderAsUnProcessed"
                Do While TempLines(TempStart + 2) = "[Processed]"
                    TempLines.RemoveAt(TempStart + 2)
                Loop
            Case "RemoveWebOrder"
                TempEnd = TempLines.IndexOf("[EndOrder]", TempStart)
                If TempEnd = -1 Then TempEnd = TempLines.Count - 1
                TempLines.RemoveRange(TempStart, TempEnd - TempStart + 1)
        End Select

        File.WriteAllText(TempFileName, String.Join(TempNewLine, TempLines), Latin1)
        Return "OK"
    End Function

    ''' <summary>
    ''' Compares the local web files (and the program's copy of the web stats) that the client sends
    ''' with this folder's. The site writes TempFiles/ and WebStats/ itself: their files are added
    ''' when missing but never modified or removed, and the stats under WebStats/ go the other way.
    ''' </summary>
    Private Function SynchronizePreview(ByVal TempValues As NameValueCollection) As String
        Dim TempLocalDirectories As List(Of String) = DecodeMessage(TempValues("Directories"))
        Dim TempLocalFiles As Dictionary(Of String, String) = GetPairs(DecodeMessage(TempValues("Files")))
        Dim TempStatsDirectories As List(Of String) = DecodeMessage(TempValues("WebStatsDirectories"))
        Dim TempStatsFiles As Dictionary(Of String, String) = GetPairs(DecodeMessage(TempValues("WebStatsFiles")))
        Dim TempDirectories As New List(Of String)
        Dim TempFiles As New Dictionary(Of String, String)
        Dim TempResult As New Dictionary(Of String, List(Of String))
        Dim TempAnswer As New List(Of String)
        Dim TempName As String

        For Each TempKey In SynchronizeKeys
            TempResult.Add(TempKey, New List(Of String))
        Next
        For Each TempDirectory In Directory.GetDirectories(Folder, "*", SearchOption.AllDirectories)
            TempDirectories.Add(TempDirectory.Substring(Folder.Length).Replace("\", "/"))
        Next
        For Each TempFile In Directory.GetFiles(Folder, "*", SearchOption.AllDirectories)
            TempFiles.Add(TempFile.Substring(Folder.Length).Replace("\", "/"), GetMD5(TempFile))
        Next

        For Each TempDirectory In TempLocalDirectories
            If Not TempDirectories.Contains(TempDirectory) Then TempResult("Directories to add").Add(TempDirectory)
        Next
        For Each TempDirectory In TempDirectories
            If TempDirectory.StartsWith("WebStats/") Then
                TempName = TempDirectory.Substring(9)
                If Not TempStatsDirectories.Contains(TempName) Then TempResult("Local WebStats directories to add").Add(TempName)
            ElseIf Not IsSiteFile(TempDirectory) And Not TempLocalDirectories.Contains(TempDirectory) Then
                TempResult("Directories to remove").Add(TempDirectory)
            End If
        Next
        For Each TempFile In TempLocalFiles
            If Not TempFiles.ContainsKey(TempFile.Key) Then
                TempResult("Files to add").Add(TempFile.Key)
            ElseIf TempFiles(TempFile.Key) <> TempFile.Value And Not IsSiteFile(TempFile.Key) Then
                TempResult("Files to modify").Add(TempFile.Key)
            End If
        Next
        For Each TempFile In TempFiles
            If TempFile.Key.StartsWith("WebStats/") And TempFile.Key.IndexOf("/", 9) > 0 Then
                TempName = TempFile.Key.Substring(9)
                If Not TempStatsFiles.ContainsKey(TempName) Then
                    TempResult("Local WebStats files to add").Add(TempName)
                ElseIf TempStatsFiles(TempName) <> TempFile.Value Then
                    TempResult("Local WebStats files to modify").Add(TempName)
                End If
            ElseIf Not IsSiteFile(TempFile.Key) And Not TempLocalFiles.ContainsKey(TempFile.Key) Then
                TempResult("Files to remove").Add(TempFile.Key)
            End If
        Next

        ' Parent directories are created first and removed last.
        For Each TempKey In SynchronizeKeys
            TempResult(TempKey).Sort(StringComparer.Ordinal)
            If TempKey = "Directories to remove" Then TempResult(TempKey).Reverse()
            TempAnswer.Add(TempKey)
            TempAnswer.Add(EncodeMessage(TempResult(TempKey)))
        Next
        Return EncodeMessage(TempAnswer)
    End Function

    Private Function IsSiteFile(ByVal TempName As String) As Boolean
        Return (TempName & "/").StartsWith("TempFiles/") Or (TempName & "/").StartsWith("WebStats/")
    End Function

    Private Function GetMD5(ByVal TempFileName As String) As String
        Using TempMD5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Return BitConverter.ToString(TempMD5.ComputeHash(File.ReadAllBytes(TempFileName))).Replace("-", "").ToLower
        End Using
    End Function
#End Region

#Region "Messages"
    ''' <summary>
    ''' The programs' list encoding (General.EncodeMessage): each item as "[" length "]" item.
    ''' </summary>
    Private Function EncodeMessage(ByVal TempValues As List(Of String)) As String
        Dim TempMessage As New Text.StringBuilder
        For Each TempValue In TempValues
            TempMessage.Append("[" & TempValue.Length & "]" & TempValue)
        Next
        Return TempMessage.ToString
    End Function

    Private Function DecodeMessage(ByVal TempMessage As String) As List(Of String)
        Dim TempValues As New List(Of String)
        Dim TempPosition As Integer = 0
        Dim TempEnd As Integer
        Dim TempLength As Integer

        If IsNothing(TempMessage) Then Return TempValues
        Do While TempPosition < TempMessage.Length
            TempEnd = TempMessage.IndexOf("]", TempPosition)
            TempLength = CInt(TempMessage.Substring(TempPosition + 1, TempEnd - TempPosition - 1))
            TempValues.Add(TempMessage.Substring(TempEnd + 1, TempLength))
            TempPosition = TempEnd + 1 + TempLength
        Loop
        Return TempValues
    End Function

    ''' <summary>
    ''' Items alternate between a name and its value.
    ''' </summary>
    Private Function GetPairs(ByVal TempList As List(Of String)) As Dictionary(Of String, String)
        Dim TempResult As New Dictionary(Of String, String)
        For k = 0 To TempList.Count - 2 Step 2
            TempResult(TempList(k)) = TempList(k + 1)
        Next
        Return TempResult
    End Function
#End Region

End Module
