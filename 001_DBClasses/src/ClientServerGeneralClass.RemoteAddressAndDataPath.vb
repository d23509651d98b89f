Partial Public Class ClientServerGeneralClass

    ''' <summary>
    ''' Reads VelsaTor's address from the web page it publishes it to (VelsaTor calls the same page
    ''' with ?password=...&amp;port=...); the page answers "ip:port" as plain text. False when the page
    ''' can't be read; True with TempError set when the answer is not an address.
    ''' </summary>
    Public Function GetRemoteAddress(ByVal TempWebAddress As String, ByRef TempIP As String, ByRef TempPort As String, ByRef TempError As String) As Boolean
        Dim TempAnswer As String
        Dim TempPortNo As Integer

        Try
            Using TempWebClient As New System.Net.WebClient
                TempAnswer = Trim(TempWebClient.DownloadString(TempWebAddress))
            End Using
        Catch ex As Exception
            TempError = ex.Message
            Return False
        End Try

        If TempAnswer.LastIndexOf(":") > 0 AndAlso Integer.TryParse(TempAnswer.Substring(TempAnswer.LastIndexOf(":") + 1), TempPortNo) Then
            TempIP = TempAnswer.Substring(0, TempAnswer.LastIndexOf(":"))
            TempPort = TempPortNo.ToString
            TempError = ""
        Else
            TempError = "GeneralClass->GetRemoteAddress: Not an address: " & TempAnswer
        End If
        Return True
    End Function

    ''' <summary>
    ''' Asks for a folder, starting at TempCurrentPath or else TempDefaultPath. Cancel keeps
    ''' TempCurrentPath. The path returned ends with "\".
    ''' </summary>
    Public Function SelectDataPath(ByVal TempTitle As String, ByVal TempDefaultPath As String, ByVal TempCurrentPath As String) As String
        Dim TempDialog As New FolderBrowserDialog

        TempDialog.Description = TempTitle
        If TempCurrentPath <> "" Then TempDialog.SelectedPath = TempCurrentPath Else TempDialog.SelectedPath = TempDefaultPath
        If TempDialog.ShowDialog() = DialogResult.OK Then TempCurrentPath = TempDialog.SelectedPath
        If TempCurrentPath <> "" AndAlso Not TempCurrentPath.EndsWith("\") Then TempCurrentPath &= "\"

        Return TempCurrentPath
    End Function

    ''' <summary>
    ''' Adds the items of a list of any type to a list of WorkUIDs. A Nothing source adds nothing.
    ''' </summary>
    Public Sub AddListToList(Of T)(ByRef TempListSource As List(Of T), ByRef TempListDestination As List(Of Long), Optional ByVal TempExcludeDuplicates As Boolean = False)
        Dim TempItem As T

        If IsNothing(TempListSource) = False Then
            For Each TempItem In TempListSource
                If TempExcludeDuplicates = False OrElse TempListDestination.Contains(CLng(Val(TempItem))) = False Then
                    TempListDestination.Add(CLng(Val(TempItem)))
                End If
            Next
        End If
    End Sub
End Class
