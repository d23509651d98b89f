Imports System.IO
Imports System.Net
Imports System.Collections.Specialized

''' <summary>
''' The program's client of the web site's server script PHPFileAccess.php (Resources\PHP): each
''' call posts the password, a command and its values to URL, and the script answers with the text
''' or the file asked for. The web orders file and the synchronize of the local web files
''' (Settings.WebFilesPath) with the server go through it.
''' </summary>
Public Class PHPFileAccessClass

#Region "Variables"
    ''' <summary>
    ''' The web site's base address, "HTTP://" and WebSiteBaseAddress.
    ''' </summary>
    Public URL As String = ""
    ''' <summary>
    ''' Sent with each call as it is, the text of PHPFileAccessPwd.txt.
    ''' </summary>
    Public Password As String = ""

    ''' <summary>
    ''' The keys of the synchronize preview and result, in the order the synchronize works them.
    ''' </summary>
    Private ReadOnly SynchronizeKeys As String() = {"Directories to add", "Files to add", "Files to modify", "Files to remove", "Directories to remove", "Local WebStats directories to add", "Local WebStats files to add", "Local WebStats files to modify"}
#End Region

#Region "Files and web orders"
    ''' <summary>
    ''' Text of a file of the web site, by its path from the site's root ("TempFiles/SoldItems.txt").
    ''' Empty on error.
    ''' </summary>
    Public Function DownloadFile(ByVal TempFileName As String) As String
        Dim TempData As Byte()

        TempData = DownloadFileData(TempFileName)
        If IsNothing(TempData) Then Return ""
        Return Text.Encoding.UTF8.GetString(TempData)
    End Function

    ''' <summary>
    ''' The order calls answer "OK", or the text of the error.
    ''' </summary>
    Public Function MarkOrderAsProcessed(ByVal TempOrderNumber As String) As String
        Return SendOrderCommand("MarkOrderAsProcessed", TempOrderNumber)
    End Function

    Public Function MarkOrderAsUnProcessed(ByVal TempOrderNumber As String) As String
        Return SendOrderCommand("MarkOrderAsUnProcessed", TempOrderNumber)
    End Function

    Public Function RemoveWebOrder(ByVal TempOrderNumber As String) As String
        Return SendOrderCommand("RemoveWebOrder", TempOrderNumber)
    End Function

    Private Function SendOrderCommand(ByVal TempCommand As String, ByVal TempOrderNumber As String) As String
        Dim TempValues As New NameValueCollection
        Dim TempErrorText As String = ""
        Dim TempData As Byte()

        TempValues.Add("OrderNumber", TempOrderNumber)
        TempData = SendCommand(TempCommand, TempValues, TempErrorText)
        If IsNothing(TempData) Then Return TempErrorText
        Return Text.Encoding.UTF8.GetString(TempData)
    End Function

    Private Function DownloadFileData(ByVal TempFileName As String) As Byte()
        Dim TempValues As New NameValueCollection
        TempValues.Add("FileName", TempFileName)
        Return SendCommand("DownloadFile", TempValues, "")
    End Function
#End Region

#Region "Synchronize"
    ''' <summary>
    ''' What a synchronize would do: the server compares the local web files and the local web
    ''' stats with its own, and answers the lists under the keys of SynchronizeKeys (paths with "/";
    ''' the web stats ones from the WebStats folder).
    ''' </summary>
    Public Function GetSynchronizePreview(ByRef TempCancelProcess As CancelProcessClass) As Dictionary(Of String, List(Of String))
        Dim TempResult As Dictionary(Of String, List(Of String)) = NewSynchronizeResult()
        Dim TempValues As New NameValueCollection
        Dim TempDirectories As New List(Of String)
        Dim TempFiles As New List(Of String)
        Dim TempStatsDirectories As New List(Of String)
        Dim TempStatsFiles As New List(Of String)
        Dim TempAnswer As Dictionary(Of String, String)
        Dim TempData As Byte()

        If Prg.Settings.WebFilesPath = "" Or TempCancelProcess.Cancel Then Return TempResult

        Try
            GetLocalFiles(GetLocalPath(Prg.Settings.WebFilesPath), TempDirectories, TempFiles)
            GetLocalFiles(GetLocalPath(Prg.DB.WebStats.WebStatsPath), TempStatsDirectories, TempStatsFiles)
        Catch ex As Exception
            Prg.ErrorManager.AddError("PHPFileAccessClass->GetSynchronizePreview: " & ex.Message)
            Return TempResult
        End Try
        TempValues.Add("Directories", General.EncodeMessage(TempDirectories))
        TempValues.Add("Files", General.EncodeMessage(TempFiles))
        TempValues.Add("WebStatsDirectories", General.EncodeMessage(TempStatsDirectories))
        TempValues.Add("WebStatsFiles", General.EncodeMessage(TempStatsFiles))

        TempData = SendCommand("SynchronizePreview", TempValues, "")
        If Not IsNothing(TempData) Then
            TempAnswer = General.GetDictionaryFromListProgressivePair(General.DecodeMessage(Text.Encoding.UTF8.GetString(TempData)))
            For Each TempKey In SynchronizeKeys
                If TempAnswer.ContainsKey(TempKey) Then TempResult(TempKey) = General.DecodeMessage(TempAnswer(TempKey))
            Next
        End If

        Return TempResult
    End Function

    ''' <summary>
    ''' Does what the preview lists: the local web files go to the server, the server's web stats
    ''' come to the local WebStats folder. It stops at the first error or at a cancel; the result
    ''' lists what was done, under the preview's keys.
    ''' </summary>
    Public Function Synchronize(ByRef TempCancelProcess As CancelProcessClass) As Dictionary(Of String, List(Of String))
        Dim TempPreview As Dictionary(Of String, List(Of String))
        Dim TempResult As Dictionary(Of String, List(Of String)) = NewSynchronizeResult()
        Dim TempLocalPath As String = GetLocalPath(Prg.Settings.WebFilesPath)
        Dim TempStatsPath As String = GetLocalPath(Prg.DB.WebStats.WebStatsPath)
        Dim TempValues As NameValueCollection
        Dim TempData As Byte()
        Dim TempErrorText As String = ""

        TempPreview = GetSynchronizePreview(TempCancelProcess)

        For Each TempKey In SynchronizeKeys
            For Each TempName In TempPreview(TempKey)
                If TempCancelProcess.Cancel Or TempErrorText <> "" Then Exit For

                TempValues = New NameValueCollection
                TempValues.Add("FileName", TempName)
                TempData = Nothing
                Try
                    Select Case TempKey
                        Case "Directories to add"
                            TempData = SendCommand("CreateDirectory", TempValues, TempErrorText)
                        Case "Files to add", "Files to modify"
                            TempValues.Add("Data", Convert.ToBase64String(File.ReadAllBytes(TempLocalPath & TempName)))
                            TempData = SendCommand("UploadFile", TempValues, TempErrorText)
                        Case "Files to remove"
                            TempData = SendCommand("RemoveFile", TempValues, TempErrorText)
                        Case "Directories to remove"
                            TempData = SendCommand("RemoveDirectory", TempValues, TempErrorText)
                        Case "Local WebStats directories to add"
                            Directory.CreateDirectory(TempStatsPath & TempName)
                        Case "Local WebStats files to add", "Local WebStats files to modify"
                            TempData = DownloadFileData("WebStats/" & TempName)
                            If IsNothing(TempData) Then
                                TempErrorText = "WebStats/" & TempName
                            Else
                                File.WriteAllBytes(TempStatsPath & TempName, TempData)
                            End If
                    End Select
                Catch ex As Exception
                    TempErrorText = ex.Message
                    Prg.ErrorManager.AddError("PHPFileAccessClass->Synchronize: " & TempName & ": " & ex.Message)
                End Try

                If TempErrorText = "" Then TempResult(TempKey).Add(TempName)
            Next
        Next

        Return TempResult
    End Function

    Private Function NewSynchronizeResult() As Dictionary(Of String, List(Of String))
        Dim TempResult As New Dictionary(Of String, List(Of String))
        For Each TempKey In SynchronizeKeys
            TempResult.Add(TempKey, New List(Of String))
        Next
        Return TempResult
    End Function

    ''' <summary>
    ''' The folder with a closing separator, in this system's form.
    ''' </summary>
    Private Function GetLocalPath(ByVal TempPath As String) As String
        If Path.DirectorySeparatorChar = "/" Then TempPath = TempPath.Replace("\", "/")
        Return TempPath.TrimEnd("/"c, "\"c) & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Adds the folder's directories, and its files each followed by its MD5, by their paths from
    ''' the folder with "/". A missing folder has none.
    ''' </summary>
    Private Sub GetLocalFiles(ByVal TempPath As String, ByRef TempDirectories As List(Of String), ByRef TempFiles As List(Of String))
        If Not Directory.Exists(TempPath) Then Exit Sub

        For Each TempDirectory In Directory.GetDirectories(TempPath, "*", SearchOption.AllDirectories)
            TempDirectories.Add(TempDirectory.Substring(TempPath.Length).Replace("\", "/"))
        Next

        Using TempMD5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            For Each TempFile In Directory.GetFiles(TempPath, "*", SearchOption.AllDirectories)
                TempFiles.Add(TempFile.Substring(TempPath.Length).Replace("\", "/"))
                TempFiles.Add(BitConverter.ToString(TempMD5.ComputeHash(File.ReadAllBytes(TempFile))).Replace("-", "").ToLower)
            Next
        End Using
    End Sub
#End Region

#Region "Requests"
    ''' <summary>
    ''' Posts the command to the script and returns its answer, or Nothing on error with the text
    ''' of the error in TempErrorText (the script's own answer when it gave one).
    ''' </summary>
    Private Function SendCommand(ByVal TempCommand As String, ByVal TempValues As NameValueCollection, ByRef TempErrorText As String) As Byte()
        Dim TempResult As Byte() = Nothing
        Dim TempWebClient As New WebClient
        Dim TempAddress As String = URL

        If Not TempAddress.EndsWith("/") Then TempAddress &= "/"
        TempValues.Add("Password", Password)
        TempValues.Add("Command", TempCommand)

        Try
            TempResult = TempWebClient.UploadValues(TempAddress & "PHPFileAccess.php", TempValues)
        Catch ex As WebException
            TempErrorText = ex.Message
            If Not IsNothing(ex.Response) Then
                Using TempReader As New StreamReader(ex.Response.GetResponseStream)
                    TempErrorText = TempReader.ReadToEnd
                End Using
            End If
            Prg.ErrorManager.AddError("PHPFileAccessClass->" & TempCommand & ": " & TempErrorText)
        Catch ex As Exception
            TempErrorText = ex.Message
            Prg.ErrorManager.AddError("PHPFileAccessClass->" & TempCommand & ": " & TempErrorText)
        Finally
            TempWebClient.Dispose()
        End Try

        Return TempResult
    End Function
#End Region

End Class
