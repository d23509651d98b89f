Partial Public Class ClientServerGeneralClass

    ''' <summary>
    ''' The program's error manager (an object with AddError(String)); ShowError reports through it
    ''' when it is set, else with a MsgBox.
    ''' </summary>
    Public ErrorManager As Object = Nothing

#Region "Monitor"
    ''' <summary>
    ''' Monitor holds the server's subscriptions (objects with User and EventName). Returns the
    ''' users subscribed to TempEventName, each once. Late-bound: the user class is the program's.
    ''' </summary>
    Public Function ProcessMonitorEvent(ByVal TempEventName As String) As Collection
        Dim TempUsers As New Collection
        Dim TempMonitor As Object

        For Each TempMonitor In Monitor
            If TempMonitor.EventName = TempEventName And Not TempUsers.Contains(TempMonitor.User.UID) Then
                TempUsers.Add(TempMonitor.User, TempMonitor.User.UID)
            End If
        Next

        Return TempUsers
    End Function

    ''' <summary>
    ''' Drops every subscription held by TempUser (when it disconnects).
    ''' </summary>
    Public Sub UnlockAllFromUser(ByVal TempUser As Object)
        For TempIndex As Integer = Monitor.Count To 1 Step -1
            If Monitor(TempIndex).User Is TempUser Then
                Monitor.Remove(TempIndex)
            End If
        Next
    End Sub
#End Region

End Class
