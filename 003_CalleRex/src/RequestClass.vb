''' <summary>
''' Sends one database request through the client and waits for the answer while keeping the UI
''' responsive. GetRequest registers a new request with Communications, then pumps messages until
''' the request is filled, deleted or timed out, or the program is ending. ProcessRequest sends a
''' three-line [DBRequest] message and starts a one-second timer.
''' </summary>
Public Class RequestClass
    Public DBCommand As String = ""
    Public DBParameter As String = ""
    Public ReturnedObject As Object = Nothing
    Public Filled As Boolean = False
    Public TimedOut As Boolean = False
    Public Delete As Boolean = False
    Public RetryCount As Integer = 0
    Private WithEvents MyTimer As New Timer With {.Enabled = False, .Interval = 1000}
    Private TimerCount As Integer = 0
    ''' <summary>
    ''' Shared by all requests, so only the first timeout shows the restart prompt.
    ''' </summary>
    Private Shared Asked As Boolean = False
    Public Sub ProcessRequest()
        Dim RequestString As New List(Of String)
        RequestString.Add("[DBRequest]")
        RequestString.Add(DBCommand)
        RequestString.Add(DBParameter)
        TimerCount = 0
        MyTimer.Enabled = True
        Prg.Client.SendList(RequestString)
    End Sub
    Public Shared Function GetRequest(ByVal TempRequestCommand As String, ByVal TempParameter As String, ByRef TempCompleted As Boolean) As Object
        Dim Request As New RequestClass
        Request.DBCommand = TempRequestCommand
        Request.DBParameter = TempParameter
        Prg.Communications.AddRequest(Request)
        ' The first pass only pumps messages; later passes also sleep 100 ms so the loop does not
        ' spin the CPU.
        Dim StartWait As Boolean = True
        Do
            If StartWait Then
                System.Windows.Forms.Application.DoEvents()
                StartWait = False
            Else
                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(100)
                System.Windows.Forms.Application.DoEvents()
            End If
        Loop Until (Request.Filled = True) Or (Request.TimedOut = True) Or (Request.Delete = True) Or (Prg.ProgramEnded = True)
        If Prg.ProgramEnded = True Then
            Return Nothing
        End If
        ' The timer is stopped first, so a late tick cannot end the program for a request that has
        ' already finished.
        Request.MyTimer.Enabled = False
        If Request.TimedOut Or Request.Delete Then
            Prg.Communications.RequestsList.Remove(Request)
            TempCompleted = False
            Request.ReturnedObject = Nothing
        Else
            TempCompleted = True
        End If
        Request.Delete = True
        Prg.Communications.ProcessRequests()
        Return Request.ReturnedObject
    End Function
    ''' <summary>
    ''' After 10 ticks of 1000 ms, the first request to time out sets ProgramEnded, which makes
    ''' every waiting GetRequest return Nothing. It then either restarts the application or ends it.
    ''' </summary>
    Private Sub TimerTick() Handles MyTimer.Tick
        TimerCount += 1
        If TimerCount >= 10 Then  ' Delay of 10 seconds.
            MyTimer.Enabled = False
            If Not Asked Then
                Asked = True
                Prg.ProgramEnded = True
                If MsgBox(Prg.Language.Translate("Request timed out.") + vbCrLf + vbCrLf + _
                    Prg.Language.Translate("[Restart POS?]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    fMain.Close()
                    Application.Restart()
                Else
                    fMain.Close()
                    End
                End If
            End If
        End If
    End Sub
End Class
